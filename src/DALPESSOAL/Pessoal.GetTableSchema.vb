' Describes the Pessoal database table to SubSonic so that the Pessoal active-record class can map
' its properties to columns without querying the database catalog at run time. A single private
' shared method does the work. It builds a TableSchema.Table in a local variable and appends one
' TableColumn per column, setting the name, DbType, declared length, nullability and key flags for
' each. It then publishes the finished table in two places: the inherited BaseSchema, and the
' schema list of the data provider looked up by name. The inherited IsSchemaInitialized check
' gates the whole build. Nothing here reads the real table, so the described columns stay correct
' only while this code is kept in step with the database by hand.
#Region "Imports"
Imports System.Data.SqlClient
Imports SubSonic
Imports SubSonic.Utilities

Imports i9.Services

Imports InovarMais.Core.Constantes
#End Region
Namespace LorroTix.DALPESSOAL

    Partial Public Class Pessoal
        Inherits SubSonic.ActiveRecord(Of Pessoal)

#Region " Esquema da tabela "

        ''' <summary>
        ''' Takes no arguments and returns nothing; its only lasting effects are the BaseSchema
        ''' assignment and the provider registration at the very end. Because it is Private Shared,
        ''' only code inside Pessoal can call it, and the schema it builds belongs to the type as a
        ''' whole, not to any one record. Every column block below follows the same pattern:
        ''' construct against the parent table, set eight properties in a With block, then Add. A
        ''' new column is therefore added by copying a block and changing its name, type, length and
        ''' nullability.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' When no schema is in place yet, the inherited flag is false and the full table is
            ' built and published. Once the flag reports a schema, the body is skipped, so the
            ' provider does not receive a second AddSchema call from this method. Code that
            ' changes the column list must run before the first call, because a later call returns
            ' without doing anything.
            If (Not IsSchemaInitialized) Then

                'Esquema para a tabela na BD.
                Dim migratedTableSchema As TableSchema.Table = New TableSchema.Table("Pessoal", TableType.Table, DataService.GetInstance("SubSonicProviderInovarPessoal"))
                ' The table object was created just above with its name, TableType.Table, and the
                ' provider instance fetched by name from DataService. Here it gets an empty column
                ' collection, and every Add below appends to that collection. Columns take their
                ' positions in the order of the Add calls, so PK_Pessoal sits first and
                ' TabelaOrigemIRS last; reordering the blocks reorders the collection.
                migratedTableSchema.Columns = New TableSchema.TableColumnCollection()
                ' Qualifies the table with the dbo schema, the default owner schema in SQL Server,
                ' which the imported SqlClient namespace indicates is the target. The table is
                ' therefore identified as dbo.Pessoal rather than by its bare name. Pointing the
                ' class at a table under another schema means changing this value, not the table
                ' name.
                migratedTableSchema.SchemaName = "dbo"

                'populate the columns collection
                Dim colvarPK_Pessoal As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                ' The column is constructed with the parent table passed in, so each TableColumn
                ' knows which table it belongs to before it is added to that table's collection.
                ' MaxLength is 0 here and on every numeric, date and Boolean column below, because
                ' a declared length applies only to the text types.
                With colvarPK_Pessoal
                    .ColumnName = "PK_Pessoal"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    ' PK_Pessoal is the only column marked AutoIncrement and the only one marked
                    ' IsPrimaryKey. Its value therefore comes from the database rather than from
                    ' the caller, and it is the identity that tells one Pessoal record from
                    ' another. A record that has not yet been saved has no database-assigned key.
                    .AutoIncrement = True
                    ' The primary key and NUMPROC are the only two columns declared not nullable.
                    ' Every other column in this table accepts NULL, and the matching properties
                    ' must be able to hold Nothing.
                    .IsNullable = False
                    .IsPrimaryKey = True
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarPK_Pessoal)

                ' NUMPROC is a required Int32 that is not auto-incremented, so the value has to be
                ' supplied by the code that creates the record. It can range from -2147483648 to
                ' 2147483647. Being required but not a key, the schema itself places no uniqueness
                ' rule on it.
                Dim colvarNUMPROC As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNUMPROC
                    .ColumnName = "NUMPROC"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = False
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNUMPROC)

                ' AnsiString describes non-Unicode variable-length text. MaxLength 255 is the most
                ' characters the column is declared to hold. For example, a 300-character value
                ' exceeds the declared size by 45 characters. Characters outside the database code
                ' page may not survive a round trip through a non-Unicode column.
                Dim colvarNOME As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNOME
                    .ColumnName = "NOME"
                    ' Every text column in this table uses a non-Unicode type (AnsiString, or
                    ' AnsiStringFixedLength for Sexo). A switch to Unicode text here would also
                    ' have to be made in the database column.
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNOME)

                ' Sexo is the only column in the table with AnsiStringFixedLength. Together with
                ' MaxLength 2, this describes a fixed-width, two-character text column. A
                ' one-character value can come back padded with a trailing space to fill both
                ' positions, so code that compares it should trim first.
                Dim colvarSexo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarSexo
                    .ColumnName = "Sexo"
                    .DataType = DbType.AnsiStringFixedLength
                    .MaxLength = 2
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarSexo)

                ' DATA_NAS is a nullable DateTime. An unknown date is stored as NULL, not as a
                ' sentinel value. Any code that reads it into a non-nullable Date must handle the
                ' NULL case first.
                Dim colvarDATA_NAS As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDATA_NAS
                    .ColumnName = "DATA_NAS"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDATA_NAS)

                ' ID_CodPostal is a nullable Int32. Its flags describe a plain value column, with
                ' no key or foreign-key marking, even though the name suggests an identifier of
                ' another row.
                Dim colvarID_CodPostal As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarID_CodPostal
                    .ColumnName = "ID_CodPostal"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarID_CodPostal)

                ' MORADA has the same 255-character AnsiString shape as NOME. The two can be
                ' treated alike by any code that sizes input fields from the schema's MaxLength.
                Dim colvarMORADA As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarMORADA
                    .ColumnName = "MORADA"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarMORADA)

                ' TELEF and the Telemovel column below are text of up to 50 characters, not
                ' numbers. Leading zeros, plus signs and separators are therefore kept exactly as
                ' entered; a numeric type would drop them.
                Dim colvarTELEF As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTELEF
                    .ColumnName = "TELEF"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTELEF)

                ' Telemovel has the same 50-character text definition as TELEF. The later
                ' TelemovelInstitucional column is declared with a larger limit of 100, so values
                ' cannot always be copied from that column into this one.
                Dim colvarTelemovel As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTelemovel
                    .ColumnName = "Telemovel"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTelemovel)

                ' EMAIL allows 255 characters, while EmailInstitucional further down allows only
                ' 100. Copying a long value from this column into that one could exceed its
                ' declared size.
                Dim colvarEMAIL As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEMAIL
                    .ColumnName = "EMAIL"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEMAIL)

                ' The FK_ prefix aside, IsForeignKey is False, and the same holds for every column
                ' in this table. To the schema this is only a nullable Int32, with no relationship
                ' to another table recorded here.
                Dim colvarFK_TipoIdentificacao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarFK_TipoIdentificacao
                    .ColumnName = "FK_TipoIdentificacao"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarFK_TipoIdentificacao)

                ' NumeroIdentificacao is held as text of up to 50 characters. Identifiers that mix
                ' letters and digits, or start with zeros, keep their exact form.
                Dim colvarNumeroIdentificacao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNumeroIdentificacao
                    .ColumnName = "NumeroIdentificacao"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNumeroIdentificacao)

                ' ID_Arquivo is a nullable Int32. It sits alongside the NumArquivo text column
                ' further down, which is a separate 50-character AnsiString; the two are distinct
                ' columns with different types.
                Dim colvarID_Arquivo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarID_Arquivo
                    .ColumnName = "ID_Arquivo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarID_Arquivo)

                ' DATA_EMI and DATA_VAL are separate nullable DateTime columns. The schema places
                ' no ordering rule between them, so either can be set without the other, and
                ' nothing here prevents DATA_VAL from being earlier than DATA_EMI.
                Dim colvarDATA_EMI As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDATA_EMI
                    .ColumnName = "DATA_EMI"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDATA_EMI)

                ' DATA_VAL has the same definition as DATA_EMI above. Any check that relates the
                ' two dates has to be done by code that uses the record, because this schema
                ' defines no such check.
                Dim colvarDATA_VAL As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDATA_VAL
                    .ColumnName = "DATA_VAL"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDATA_VAL)

                ' ValidadeTipoIdentNaoAplica is a nullable Boolean, so it has three states: True,
                ' False and NULL. Code that needs a plain True/False answer must decide how to
                ' treat NULL, because NULL is neither of the other two.
                Dim colvarValidadeTipoIdentNaoAplica As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarValidadeTipoIdentNaoAplica
                    .ColumnName = "ValidadeTipoIdentNaoAplica"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarValidadeTipoIdentNaoAplica)

                ' ID_EstadoCivil is a nullable Int32 with no key flags, described exactly like the
                ' other ID_ columns in this table.
                Dim colvarID_EstadoCivil As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarID_EstadoCivil
                    .ColumnName = "ID_EstadoCivil"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarID_EstadoCivil)

                ' DOCENTE is stored as 50-character text, not as a Boolean. It can therefore hold
                ' any short string, and code testing it must compare text values rather than a
                ' flag.
                Dim colvarDOCENTE As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDOCENTE
                    .ColumnName = "DOCENTE"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDOCENTE)

                ' GR is declared with a length of 53, unlike the 50 used by most of the short text
                ' columns. A block copied from here must keep its own length rather than the
                ' common value.
                Dim colvarGR As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarGR
                    .ColumnName = "GR"
                    .DataType = DbType.AnsiString
                    .MaxLength = 53
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarGR)

                ' ID_Categoria is a nullable Int32, defined the same way as the other integer
                ' reference columns in this table.
                Dim colvarID_Categoria As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarID_Categoria
                    .ColumnName = "ID_Categoria"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarID_Categoria)

                ' ESCALAO is text of up to 50 characters. Sorting on it compares characters, not
                ' numbers: if it holds digits, "10" sorts before "2". The later
                ' EscalaoReposicDefinitiva column is also text, but is declared with only 10
                ' characters.
                Dim colvarESCALAO As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarESCALAO
                    .ColumnName = "ESCALAO"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarESCALAO)

                ' CF is a nullable Double, a binary floating-point type. A value such as 0.1 is
                ' stored only approximately, so equality tests against it should allow a small
                ' tolerance.
                Dim colvarCF As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCF
                    .ColumnName = "CF"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCF)

                ' NUMFIL, NFILDEF and NUMTIT are all nullable Doubles, although whole-number Int32
                ' columns are used elsewhere in the table. Fractional values such as 1.5 can be
                ' stored in these three.
                Dim colvarNUMFIL As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNUMFIL
                    .ColumnName = "NUMFIL"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNUMFIL)

                ' NFILDEF uses the same Double definition as NUMFIL just above it.
                Dim colvarNFILDEF As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNFILDEF
                    .ColumnName = "NFILDEF"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNFILDEF)

                ' NUMTIT completes the group of three Double columns that starts with NUMFIL.
                Dim colvarNUMTIT As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNUMTIT
                    .ColumnName = "NUMTIT"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNUMTIT)

                ' DECDEF is 50-character text and nullable, like most of the short text columns in
                ' this table.
                Dim colvarDECDEF As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDECDEF
                    .ColumnName = "DECDEF"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDECDEF)

                ' NIB is stored as 50-character text, so any leading zeros in the value are
                ' preserved exactly as entered.
                Dim colvarNIB As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNIB
                    .ColumnName = "NIB"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNIB)

                ' TAXAIRS is a nullable Double. Because it is floating-point, arithmetic on it can
                ' produce values such as 0.30000000000000004 rather than exactly 0.3; rounding
                ' belongs where the value is shown or compared.
                Dim colvarTAXAIRS As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTAXAIRS
                    .ColumnName = "TAXAIRS"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTAXAIRS)

                ' INDICE is a Double, whereas RemunTransitoriaIndice further down is an Int32 and
                ' the TS_ProgNT_Indice columns are text. The same word therefore appears with
                ' three different types in this table.
                Dim colvarINDICE As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarINDICE
                    .ColumnName = "INDICE"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarINDICE)

                ' DATASAI and the DATAINIC column below are independent nullable DateTime columns.
                ' Nothing in the schema requires DATAINIC to come before DATASAI.
                Dim colvarDATASAI As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDATASAI
                    .ColumnName = "DATASAI"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDATASAI)

                ' DATAINIC has the same DateTime definition as DATASAI and is also nullable.
                Dim colvarDATAINIC As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDATAINIC
                    .ColumnName = "DATAINIC"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDATAINIC)

                ' OBS is the only column in this table whose MaxLength is 2147483647.
                Dim colvarOBS As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarOBS
                    .ColumnName = "OBS"
                    .DataType = DbType.AnsiString
                    ' 2147483647 is Int32.MaxValue, the largest length the property can take. It
                    ' marks OBS as effectively unbounded text, whereas every other text column
                    ' carries a concrete limit of 255 or less.
                    .MaxLength = 2147483647
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarOBS)

                ' ID_FuncResponsavel is a nullable Int32. Further down,
                ' FK_FuncionarioResponsavelVenc has the same type but is a separate column.
                Dim colvarID_FuncResponsavel As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarID_FuncResponsavel
                    .ColumnName = "ID_FuncResponsavel"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarID_FuncResponsavel)

                ' Activo is a nullable Boolean. A record where it was never set holds NULL, so a
                ' filter on Activo = True leaves such a record out, and so does a filter on Activo
                ' = False.
                Dim colvarActivo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarActivo
                    .ColumnName = "Activo"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarActivo)

                ' DataConcProf is a nullable DateTime, described like the other single-date
                ' columns in this table.
                Dim colvarDataConcProf As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDataConcProf
                    .ColumnName = "DataConcProf"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDataConcProf)

                ' ProcessoTransferido is 255-character text rather than a flag or a date. It can
                ' therefore carry free-form content of that size.
                Dim colvarProcessoTransferido As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarProcessoTransferido
                    .ColumnName = "ProcessoTransferido"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarProcessoTransferido)

                ' ExoneracaoDR (255-character text) and Exoneracao (DateTime, just below) are
                ' separate columns. Either can be filled without the other.
                Dim colvarExoneracaoDR As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarExoneracaoDR
                    .ColumnName = "ExoneracaoDR"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarExoneracaoDR)

                ' Exoneracao is a nullable DateTime. It pairs in name only with the text column
                ' above; the schema links the two in no way.
                Dim colvarExoneracao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarExoneracao
                    .ColumnName = "Exoneracao"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarExoneracao)

                ' AposentacaoDR and AposentacaoData follow the same pattern as the Exoneracao
                ' pair: a 255-character text column followed by a nullable DateTime.
                Dim colvarAposentacaoDR As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarAposentacaoDR
                    .ColumnName = "AposentacaoDR"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarAposentacaoDR)

                ' AposentacaoData is a nullable DateTime and is independent of AposentacaoDR in
                ' the schema.
                Dim colvarAposentacaoData As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarAposentacaoData
                    .ColumnName = "AposentacaoData"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarAposentacaoData)

                ' LimiteIdade is stored as a DateTime, not as a number. Code that handles it works
                ' with a date value.
                Dim colvarLimiteIdade As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarLimiteIdade
                    .ColumnName = "LimiteIdade"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarLimiteIdade)

                ' Falecimento is a nullable DateTime with no key or read-only flags, so the record
                ' class can write to it like any other date column.
                Dim colvarFalecimento As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarFalecimento
                    .ColumnName = "Falecimento"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarFalecimento)

                ' Vinculo is a nullable Int32. SegundoVinculo further down has the same
                ' definition, while VinculoEntidadeME is 50-character text, so the three related
                ' names use two different types.
                Dim colvarVinculo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarVinculo
                    .ColumnName = "Vinculo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarVinculo)

                ' Deleted is a nullable Boolean with no special flag in this schema. In SQL, a
                ' query filtering on Deleted = 0 does not return rows where it is NULL; such rows
                ' only appear when the filter also tests IS NULL.
                Dim colvarDeleted As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDeleted
                    .ColumnName = "Deleted"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDeleted)

                ' DataEntradaEscola is a nullable DateTime, defined the same way as the other date
                ' columns.
                Dim colvarDataEntradaEscola As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDataEntradaEscola
                    .ColumnName = "DataEntradaEscola"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDataEntradaEscola)

                ' Nacionalidade, Distrito, Concelho and Freguesia are four consecutive nullable
                ' Int32 columns. Each is a plain value in this schema, with no foreign-key flag
                ' and no constraint between them.
                Dim colvarNacionalidade As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNacionalidade
                    .ColumnName = "Nacionalidade"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNacionalidade)

                ' Distrito uses the same Int32 definition as its neighbours, and it can be NULL
                ' independently of them.
                Dim colvarDistrito As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDistrito
                    .ColumnName = "Distrito"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDistrito)

                ' Concelho is a nullable Int32. The schema does not require it to be set when
                ' Distrito is set.
                Dim colvarConcelho As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarConcelho
                    .ColumnName = "Concelho"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarConcelho)

                ' Freguesia is the last of the four integer location columns. Like the others, it
                ' is nullable and unflagged.
                Dim colvarFreguesia As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarFreguesia
                    .ColumnName = "Freguesia"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarFreguesia)

                ' Provimento is a nullable Int32. CodProvimentoME further down is a separate
                ' 50-character text column.
                Dim colvarProvimento As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarProvimento
                    .ColumnName = "Provimento"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarProvimento)

                ' Escola is a nullable Int32, while EscolaExerceAgrupamento further down is a
                ' nullable Boolean; despite the shared prefix, they are unrelated in the schema.
                Dim colvarEscola As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEscola
                    .ColumnName = "Escola"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEscola)

                ' Situacao is a nullable Int32 and DescricaoSituacao below is 255-character text.
                ' The two are stored independently, so the text is not derived from the number by
                ' anything in this schema.
                Dim colvarSituacao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarSituacao
                    .ColumnName = "Situacao"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarSituacao)

                ' DescricaoSituacao allows 255 characters and NULL, the same shape as the other
                ' descriptive text columns.
                Dim colvarDescricaoSituacao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDescricaoSituacao
                    .ColumnName = "DescricaoSituacao"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDescricaoSituacao)

                ' SubstituicaoTemporaria is a nullable Boolean, so it has three possible states,
                ' like the other flag columns in this table.
                Dim colvarSubstituicaoTemporaria As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarSubstituicaoTemporaria
                    .ColumnName = "SubstituicaoTemporaria"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarSubstituicaoTemporaria)

                ' Acumulacao is 255-character text rather than a Boolean or a number, so it can
                ' hold any string up to that length.
                Dim colvarAcumulacao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarAcumulacao
                    .ColumnName = "Acumulacao"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarAcumulacao)

                ' HorasLectivas and HorasNLectivas are Int32, so they hold whole numbers only. A
                ' value such as 1.5 cannot be stored in them, unlike in the Double columns of this
                ' table.
                Dim colvarHorasLectivas As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasLectivas
                    .ColumnName = "HorasLectivas"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasLectivas)

                ' HorasNLectivas has the same nullable Int32 definition as HorasLectivas, and the
                ' two are independent in the schema.
                Dim colvarHorasNLectivas As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasNLectivas
                    .ColumnName = "HorasNLectivas"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasNLectivas)

                ' DescontaSS is a nullable Boolean. When NULL it is neither True nor False, which
                ' matters for any code that branches on it.
                Dim colvarDescontaSS As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDescontaSS
                    .ColumnName = "DescontaSS"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDescontaSS)

                ' AbonadoNestaEscola is another nullable Boolean with the same three-state
                ' behaviour as the other flags.
                Dim colvarAbonadoNestaEscola As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarAbonadoNestaEscola
                    .ColumnName = "AbonadoNestaEscola"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarAbonadoNestaEscola)

                ' NumArquivo is text of up to 50 characters, separate from the Int32 ID_Arquivo
                ' column. Both can be set, or left NULL, independently.
                Dim colvarNumArquivo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNumArquivo
                    .ColumnName = "NumArquivo"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNumArquivo)

                ' SegundoVinculo repeats the nullable Int32 definition of Vinculo. Nothing in the
                ' schema requires the two to differ.
                Dim colvarSegundoVinculo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarSegundoVinculo
                    .ColumnName = "SegundoVinculo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarSegundoVinculo)

                ' CLPre, CL1Ciclo, CL2Ciclo, CL3Ciclo and CLSec form a run of five nullable Int32
                ' columns with identical definitions. Only the column names distinguish them.
                Dim colvarCLPre As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCLPre
                    .ColumnName = "CLPre"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCLPre)

                ' CL1Ciclo follows CLPre with the same nullable Int32 definition.
                Dim colvarCL1Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCL1Ciclo
                    .ColumnName = "CL1Ciclo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCL1Ciclo)

                ' CL2Ciclo continues the CL group with an identical definition.
                Dim colvarCL2Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCL2Ciclo
                    .ColumnName = "CL2Ciclo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCL2Ciclo)

                ' CL3Ciclo uses the same nullable Int32 shape as the rest of the CL group.
                Dim colvarCL3Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCL3Ciclo
                    .ColumnName = "CL3Ciclo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCL3Ciclo)

                ' CLSec closes the CL group. The Apoio group that follows mirrors it column for
                ' column, with the same suffixes and types.
                Dim colvarCLSec As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCLSec
                    .ColumnName = "CLSec"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCLSec)

                ' ApoioPre through ApoioSec repeat the suffix pattern of the CL group (Pre,
                ' 1Ciclo, 2Ciclo, 3Ciclo, Sec) as five more nullable Int32 columns.
                Dim colvarApoioPre As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarApoioPre
                    .ColumnName = "ApoioPre"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarApoioPre)

                ' Apoio1Ciclo continues the Apoio group with the same definition.
                Dim colvarApoio1Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarApoio1Ciclo
                    .ColumnName = "Apoio1Ciclo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarApoio1Ciclo)

                ' Apoio2Ciclo uses the same nullable Int32 shape as its group.
                Dim colvarApoio2Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarApoio2Ciclo
                    .ColumnName = "Apoio2Ciclo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarApoio2Ciclo)

                ' Apoio3Ciclo is defined exactly like the other Apoio columns.
                Dim colvarApoio3Ciclo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarApoio3Ciclo
                    .ColumnName = "Apoio3Ciclo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarApoio3Ciclo)

                ' ApoioSec closes the Apoio group.
                Dim colvarApoioSec As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarApoioSec
                    .ColumnName = "ApoioSec"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarApoioSec)

                ' InicioContrato and TermoContrato are independent nullable DateTime columns. The
                ' schema allows a TermoContrato earlier than InicioContrato, or either one without
                ' the other.
                Dim colvarInicioContrato As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarInicioContrato
                    .ColumnName = "InicioContrato"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarInicioContrato)

                ' TermoContrato has the same definition as InicioContrato.
                Dim colvarTermoContrato As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTermoContrato
                    .ColumnName = "TermoContrato"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTermoContrato)

                ' CodProvimentoME is 50-character text, so the code it holds keeps any letters and
                ' leading zeros.
                Dim colvarCodProvimentoME As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCodProvimentoME
                    .ColumnName = "CodProvimentoME"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCodProvimentoME)

                ' FK_TabelaUtilizadores is a nullable Int32 that, like every column here, is not
                ' flagged as a foreign key.
                Dim colvarFK_TabelaUtilizadores As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarFK_TabelaUtilizadores
                    .ColumnName = "FK_TabelaUtilizadores"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarFK_TabelaUtilizadores)

                ' RemuneracaoTransitoria is a nullable Double and DataRemuneracaoTransitoria below
                ' is its own DateTime column. A floating-point amount should be rounded where it
                ' is shown or compared, because values are stored in binary.
                Dim colvarRemuneracaoTransitoria As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarRemuneracaoTransitoria
                    .ColumnName = "RemuneracaoTransitoria"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarRemuneracaoTransitoria)

                ' DataRemuneracaoTransitoria is a nullable DateTime, independent of the Double
                ' column above it.
                Dim colvarDataRemuneracaoTransitoria As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDataRemuneracaoTransitoria
                    .ColumnName = "DataRemuneracaoTransitoria"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDataRemuneracaoTransitoria)

                ' EntidadePatronalCGA and EntidadePatronalSS are both nullable Doubles with
                ' identical definitions.
                Dim colvarEntidadePatronalCGA As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEntidadePatronalCGA
                    .ColumnName = "EntidadePatronalCGA"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEntidadePatronalCGA)

                ' EntidadePatronalSS repeats the Double definition of EntidadePatronalCGA.
                Dim colvarEntidadePatronalSS As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEntidadePatronalSS
                    .ColumnName = "EntidadePatronalSS"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEntidadePatronalSS)

                ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy are two DateTime/text pairs. The
                ' By columns are 255-character AnsiString and the On columns are DateTime; all
                ' four are nullable and writable.
                Dim colvarCreatedOn As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCreatedOn
                    .ColumnName = "CreatedOn"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCreatedOn)

                ' CreatedBy is 255-character text, paired in name with the CreatedOn date above
                ' it.
                Dim colvarCreatedBy As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCreatedBy
                    .ColumnName = "CreatedBy"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCreatedBy)

                ' ModifiedOn repeats the DateTime definition of CreatedOn.
                Dim colvarModifiedOn As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarModifiedOn
                    .ColumnName = "ModifiedOn"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarModifiedOn)

                ' ModifiedBy has the same 255-character text definition as CreatedBy.
                Dim colvarModifiedBy As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarModifiedBy
                    .ColumnName = "ModifiedBy"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarModifiedBy)

                ' RemunTransitoriaIndice and RemunTransitoriaIntervalo are nullable Int32 columns.
                ' They sit apart from RemuneracaoTransitoria, which is a Double.
                Dim colvarRemunTransitoriaIndice As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarRemunTransitoriaIndice
                    .ColumnName = "RemunTransitoriaIndice"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarRemunTransitoriaIndice)

                ' RemunTransitoriaIntervalo has the same definition as RemunTransitoriaIndice.
                Dim colvarRemunTransitoriaIntervalo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarRemunTransitoriaIntervalo
                    .ColumnName = "RemunTransitoriaIntervalo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarRemunTransitoriaIntervalo)

                ' FK_MotivoCessacaoFuncao (Int32) and DataCessacaoFuncao (DateTime) are separate
                ' nullable columns. The later DescricaoCessacaoFuncoes adds a third, text, column
                ' with a related name.
                Dim colvarFK_MotivoCessacaoFuncao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarFK_MotivoCessacaoFuncao
                    .ColumnName = "FK_MotivoCessacaoFuncao"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarFK_MotivoCessacaoFuncao)

                ' DataCessacaoFuncao is a nullable DateTime, independent of the Int32 column above
                ' it.
                Dim colvarDataCessacaoFuncao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDataCessacaoFuncao
                    .ColumnName = "DataCessacaoFuncao"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDataCessacaoFuncao)

                ' NumeroSSDescontaCGA is 50-character text, so the value keeps its exact
                ' characters, including any leading zeros.
                Dim colvarNumeroSSDescontaCGA As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNumeroSSDescontaCGA
                    .ColumnName = "NumeroSSDescontaCGA"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNumeroSSDescontaCGA)

                ' IsentoIRS is a nullable Boolean, while TipoRendimentoIRS below is 50-character
                ' text; the two are stored independently.
                Dim colvarIsentoIRS As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIsentoIRS
                    .ColumnName = "IsentoIRS"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIsentoIRS)

                ' TipoRendimentoIRS holds up to 50 characters of text.
                Dim colvarTipoRendimentoIRS As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTipoRendimentoIRS
                    .ColumnName = "TipoRendimentoIRS"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTipoRendimentoIRS)

                ' NumeroMecanografico is held as 50-character text. The IGEFE_NumMecanDGRHE column
                ' further down is a separate column with the same definition.
                Dim colvarNumeroMecanografico As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNumeroMecanografico
                    .ColumnName = "NumeroMecanografico"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNumeroMecanografico)

                ' EscolaExerceAgrupamento is a nullable Boolean with the usual three states.
                Dim colvarEscolaExerceAgrupamento As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEscolaExerceAgrupamento
                    .ColumnName = "EscolaExerceAgrupamento"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEscolaExerceAgrupamento)

                ' IBAN is declared with 100 characters and SWIFT_BIC with 50. The _MultiMoeda pair
                ' further down repeats exactly these two lengths.
                Dim colvarIBAN As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIBAN
                    .ColumnName = "IBAN"
                    .DataType = DbType.AnsiString
                    .MaxLength = 100
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIBAN)

                ' SWIFT_BIC is 50-character text.
                Dim colvarSWIFT_BIC As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarSWIFT_BIC
                    .ColumnName = "SWIFT_BIC"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarSWIFT_BIC)

                ' CodMEGrupoDocenciaMusica and CodMEGrupoDocenciaDanca are two 50-character text
                ' columns with identical definitions.
                Dim colvarCodMEGrupoDocenciaMusica As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCodMEGrupoDocenciaMusica
                    .ColumnName = "CodMEGrupoDocenciaMusica"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCodMEGrupoDocenciaMusica)

                ' CodMEGrupoDocenciaDanca repeats the definition of the Musica column above.
                Dim colvarCodMEGrupoDocenciaDanca As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCodMEGrupoDocenciaDanca
                    .ColumnName = "CodMEGrupoDocenciaDanca"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCodMEGrupoDocenciaDanca)

                ' HorarioDoCiclo is a nullable Int32.
                Dim colvarHorarioDoCiclo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorarioDoCiclo
                    .ColumnName = "HorarioDoCiclo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorarioDoCiclo)

                ' HorasAEC begins a run of eight nullable Int32 hour columns that ends with
                ' HorasPIEF. Each holds whole numbers only, and none has a default or a constraint
                ' in this schema.
                Dim colvarHorasAEC As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasAEC
                    .ColumnName = "HorasAEC"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasAEC)

                ' HorasCoadjuvacao has the same Int32 definition as the other Horas columns.
                Dim colvarHorasCoadjuvacao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasCoadjuvacao
                    .ColumnName = "HorasCoadjuvacao"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasCoadjuvacao)

                ' HorasCEF continues the group of integer hour columns.
                Dim colvarHorasCEF As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasCEF
                    .ColumnName = "HorasCEF"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasCEF)

                ' HorasEFA is defined exactly like its neighbours in the group.
                Dim colvarHorasEFA As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasEFA
                    .ColumnName = "HorasEFA"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasEFA)

                ' HorasProfissional is a nullable Int32, like the rest of the group.
                Dim colvarHorasProfissional As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasProfissional
                    .ColumnName = "HorasProfissional"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasProfissional)

                ' HorasVocacional uses the same definition as the other hour columns.
                Dim colvarHorasVocacional As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasVocacional
                    .ColumnName = "HorasVocacional"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasVocacional)

                ' HorasCQEP is the next to last column of the hour group.
                Dim colvarHorasCQEP As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasCQEP
                    .ColumnName = "HorasCQEP"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasCQEP)

                ' HorasPIEF is the last of the hour columns.
                Dim colvarHorasPIEF As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarHorasPIEF
                    .ColumnName = "HorasPIEF"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarHorasPIEF)

                ' VinculoEntidadeME is 50-character text, unlike the Int32 columns Vinculo and
                ' SegundoVinculo.
                Dim colvarVinculoEntidadeME As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarVinculoEntidadeME
                    .ColumnName = "VinculoEntidadeME"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarVinculoEntidadeME)

                ' ExportarParaMunicipio is a nullable Boolean. NumeroFuncionarioMunicipio below is
                ' a separate 50-character text column.
                Dim colvarExportarParaMunicipio As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarExportarParaMunicipio
                    .ColumnName = "ExportarParaMunicipio"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarExportarParaMunicipio)

                ' NumeroFuncionarioMunicipio is 50-character text, so a numeric-looking value
                ' keeps any leading zeros.
                Dim colvarNumeroFuncionarioMunicipio As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNumeroFuncionarioMunicipio
                    .ColumnName = "NumeroFuncionarioMunicipio"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNumeroFuncionarioMunicipio)

                ' IBAN_MultiMoeda, SWIFT_BIC_MultiMoeda and NIF_MultiMoeda form a group. The first
                ' two match the lengths of IBAN (100) and SWIFT_BIC (50), so values can move
                ' between the plain and MultiMoeda columns without exceeding the declared sizes.
                Dim colvarIBAN_MultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIBAN_MultiMoeda
                    .ColumnName = "IBAN_MultiMoeda"
                    .DataType = DbType.AnsiString
                    .MaxLength = 100
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIBAN_MultiMoeda)

                ' SWIFT_BIC_MultiMoeda has the same 50-character limit as SWIFT_BIC.
                Dim colvarSWIFT_BIC_MultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarSWIFT_BIC_MultiMoeda
                    .ColumnName = "SWIFT_BIC_MultiMoeda"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarSWIFT_BIC_MultiMoeda)

                ' NIF_MultiMoeda is 50-character text.
                Dim colvarNIF_MultiMoeda As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNIF_MultiMoeda
                    .ColumnName = "NIF_MultiMoeda"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNIF_MultiMoeda)

                ' CentroCustos_POC is 50-character text.
                Dim colvarCentroCustos_POC As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarCentroCustos_POC
                    .ColumnName = "CentroCustos_POC"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarCentroCustos_POC)

                ' RecebeDuodecimosSFN is a nullable Boolean.
                Dim colvarRecebeDuodecimosSFN As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarRecebeDuodecimosSFN
                    .ColumnName = "RecebeDuodecimosSFN"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarRecebeDuodecimosSFN)

                ' NumeroAnosPermEscalao is a nullable Int32, so it holds whole numbers only.
                Dim colvarNumeroAnosPermEscalao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNumeroAnosPermEscalao
                    .ColumnName = "NumeroAnosPermEscalao"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNumeroAnosPermEscalao)

                ' ProfessorTitular is a nullable Boolean with the usual three states.
                Dim colvarProfessorTitular As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarProfessorTitular
                    .ColumnName = "ProfessorTitular"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarProfessorTitular)

                ' TelemovelInstitucional and EmailInstitucional are each limited to 100
                ' characters. That is twice the limit of Telemovel, but less than the 255 allowed
                ' for EMAIL.
                Dim colvarTelemovelInstitucional As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTelemovelInstitucional
                    .ColumnName = "TelemovelInstitucional"
                    .DataType = DbType.AnsiString
                    .MaxLength = 100
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTelemovelInstitucional)

                ' EmailInstitucional allows 100 characters, so a value copied from EMAIL, which
                ' allows 255, may not fit.
                Dim colvarEmailInstitucional As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEmailInstitucional
                    .ColumnName = "EmailInstitucional"
                    .DataType = DbType.AnsiString
                    .MaxLength = 100
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEmailInstitucional)

                ' RecebeSubFeriasMultimoeda and RecebeSubNatalMultimoeda are independent nullable
                ' Booleans.
                Dim colvarRecebeSubFeriasMultimoeda As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarRecebeSubFeriasMultimoeda
                    .ColumnName = "RecebeSubFeriasMultimoeda"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarRecebeSubFeriasMultimoeda)

                ' RecebeSubNatalMultimoeda repeats the definition of the column above.
                Dim colvarRecebeSubNatalMultimoeda As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarRecebeSubNatalMultimoeda
                    .ColumnName = "RecebeSubNatalMultimoeda"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarRecebeSubNatalMultimoeda)

                ' DescricaoCessacaoFuncoes is 255-character text, stored apart from
                ' FK_MotivoCessacaoFuncao and DataCessacaoFuncao.
                Dim colvarDescricaoCessacaoFuncoes As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDescricaoCessacaoFuncoes
                    .ColumnName = "DescricaoCessacaoFuncoes"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDescricaoCessacaoFuncoes)

                ' NumeroBeneficiarioSistSaude is 50-character text.
                Dim colvarNumeroBeneficiarioSistSaude As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarNumeroBeneficiarioSistSaude
                    .ColumnName = "NumeroBeneficiarioSistSaude"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarNumeroBeneficiarioSistSaude)

                ' IRSArt12A is a nullable Boolean.
                Dim colvarIRSArt12A As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIRSArt12A
                    .ColumnName = "IRSArt12A"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIRSArt12A)

                ' ExportaDadosSIGA is a nullable Boolean.
                Dim colvarExportaDadosSIGA As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarExportaDadosSIGA
                    .ColumnName = "ExportaDadosSIGA"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarExportaDadosSIGA)

                ' ReduzTaxaCreditoHabit is a nullable Boolean.
                Dim colvarReduzTaxaCreditoHabit As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarReduzTaxaCreditoHabit
                    .ColumnName = "ReduzTaxaCreditoHabit"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarReduzTaxaCreditoHabit)

                ' IRSJovem is a nullable Boolean and IRSJovemReducao below is a nullable Double.
                ' The schema does not require the Double to be set when the flag is True.
                Dim colvarIRSJovem As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIRSJovem
                    .ColumnName = "IRSJovem"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIRSJovem)

                ' IRSJovemReducao is a Double, so it can hold fractional values such as 0.5.
                Dim colvarIRSJovemReducao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIRSJovemReducao
                    .ColumnName = "IRSJovemReducao"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIRSJovemReducao)

                ' IRSAdicionalParcAbater is an Int32, so fractional amounts cannot be stored in
                ' it, unlike the Double columns around it.
                Dim colvarIRSAdicionalParcAbater As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIRSAdicionalParcAbater
                    .ColumnName = "IRSAdicionalParcAbater"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIRSAdicionalParcAbater)

                ' ConjugueDeficiente is text of up to 10 characters, not a Boolean. It can
                ' therefore hold more than two distinct values.
                Dim colvarConjugueDeficiente As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarConjugueDeficiente
                    .ColumnName = "ConjugueDeficiente"
                    .DataType = DbType.AnsiString
                    .MaxLength = 10
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarConjugueDeficiente)

                ' FK_QZPNovo is a nullable Int32 without the foreign-key flag.
                Dim colvarFK_QZPNovo As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarFK_QZPNovo
                    .ColumnName = "FK_QZPNovo"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarFK_QZPNovo)

                ' DataIngressoCarreira is a nullable DateTime.
                Dim colvarDataIngressoCarreira As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDataIngressoCarreira
                    .ColumnName = "DataIngressoCarreira"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDataIngressoCarreira)

                ' TS_NumDias1P, TS_NumDias2P, TS_NumDiasTrans and TS_NumDiasArt74 are Doubles.
                ' They can hold a fractional count such as 12.5, whereas the TS_ProgNT_Dias
                ' columns further down are Int32 and cannot.
                Dim colvarTS_NumDias1P As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_NumDias1P
                    .ColumnName = "TS_NumDias1P"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_NumDias1P)

                ' TS_NumDias2P has the same Double definition as TS_NumDias1P.
                Dim colvarTS_NumDias2P As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_NumDias2P
                    .ColumnName = "TS_NumDias2P"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_NumDias2P)

                ' TS_NumDiasTrans continues the group of Double day columns.
                Dim colvarTS_NumDiasTrans As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_NumDiasTrans
                    .ColumnName = "TS_NumDiasTrans"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_NumDiasTrans)

                ' TS_NumDiasArt74 is the last of the four Double day columns.
                Dim colvarTS_NumDiasArt74 As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_NumDiasArt74
                    .ColumnName = "TS_NumDiasArt74"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_NumDiasArt74)

                ' ExportarParaIGEFE is a nullable Boolean. The three IGEFE_ text columns that
                ' follow are each limited to 50 characters.
                Dim colvarExportarParaIGEFE As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarExportarParaIGEFE
                    .ColumnName = "ExportarParaIGEFE"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarExportarParaIGEFE)

                ' IGEFE_IDPessoaUnica is 50-character text.
                Dim colvarIGEFE_IDPessoaUnica As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIGEFE_IDPessoaUnica
                    .ColumnName = "IGEFE_IDPessoaUnica"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIGEFE_IDPessoaUnica)

                ' IGEFE_UORespDados is 50-character text.
                Dim colvarIGEFE_UORespDados As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIGEFE_UORespDados
                    .ColumnName = "IGEFE_UORespDados"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIGEFE_UORespDados)

                ' IGEFE_NumMecanDGRHE is 50-character text, separate from NumeroMecanografico.
                Dim colvarIGEFE_NumMecanDGRHE As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIGEFE_NumMecanDGRHE
                    .ColumnName = "IGEFE_NumMecanDGRHE"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIGEFE_NumMecanDGRHE)

                ' DataParaProximaProgressao is a nullable DateTime. Nothing in the schema derives
                ' it from other columns.
                Dim colvarDataParaProximaProgressao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDataParaProximaProgressao
                    .ColumnName = "DataParaProximaProgressao"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDataParaProximaProgressao)

                ' DocenteContrAposAposent is a nullable Boolean.
                Dim colvarDocenteContrAposAposent As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDocenteContrAposAposent
                    .ColumnName = "DocenteContrAposAposent"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDocenteContrAposAposent)

                ' MyBrivozaID is text of up to 100 characters.
                Dim colvarMyBrivozaID As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarMyBrivozaID
                    .ColumnName = "MyBrivozaID"
                    .DataType = DbType.AnsiString
                    .MaxLength = 100
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarMyBrivozaID)

                ' TS_CalculoCongelamento1P and TS_CalculoCongelamento2P are nullable Doubles with
                ' identical definitions.
                Dim colvarTS_CalculoCongelamento1P As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_CalculoCongelamento1P
                    .ColumnName = "TS_CalculoCongelamento1P"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_CalculoCongelamento1P)

                ' TS_CalculoCongelamento2P repeats the Double definition of the 1P column.
                Dim colvarTS_CalculoCongelamento2P As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_CalculoCongelamento2P
                    .ColumnName = "TS_CalculoCongelamento2P"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_CalculoCongelamento2P)

                ' TS_BeneficiaDL74, TS_FormacaoB18002577F and TS_CumpreModuloArt37ECD are three
                ' independent nullable Booleans.
                Dim colvarTS_BeneficiaDL74 As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_BeneficiaDL74
                    .ColumnName = "TS_BeneficiaDL74"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_BeneficiaDL74)

                ' TS_FormacaoB18002577F is a Boolean. TS_DataB18002577F further down is a separate
                ' DateTime column with the same suffix.
                Dim colvarTS_FormacaoB18002577F As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_FormacaoB18002577F
                    .ColumnName = "TS_FormacaoB18002577F"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_FormacaoB18002577F)

                ' TS_CumpreModuloArt37ECD is a nullable Boolean.
                Dim colvarTS_CumpreModuloArt37ECD As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_CumpreModuloArt37ECD
                    .ColumnName = "TS_CumpreModuloArt37ECD"
                    .DataType = DbType.Boolean
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_CumpreModuloArt37ECD)

                ' TS_DiasRemanConcReposicao, TS_DiasEmListaProg57Esc and TS_DiasNaoUtilDescong are
                ' nullable Doubles, so fractional day counts can be stored in them.
                Dim colvarTS_DiasRemanConcReposicao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_DiasRemanConcReposicao
                    .ColumnName = "TS_DiasRemanConcReposicao"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_DiasRemanConcReposicao)

                ' TS_DiasEmListaProg57Esc has the same Double definition.
                Dim colvarTS_DiasEmListaProg57Esc As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_DiasEmListaProg57Esc
                    .ColumnName = "TS_DiasEmListaProg57Esc"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_DiasEmListaProg57Esc)

                ' TS_DiasNaoUtilDescong completes this group of Double columns.
                Dim colvarTS_DiasNaoUtilDescong As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_DiasNaoUtilDescong
                    .ColumnName = "TS_DiasNaoUtilDescong"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_DiasNaoUtilDescong)

                ' FK_FuncionarioResponsavelVenc is a nullable Int32, not flagged as a foreign key.
                Dim colvarFK_FuncionarioResponsavelVenc As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarFK_FuncionarioResponsavelVenc
                    .ColumnName = "FK_FuncionarioResponsavelVenc"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarFK_FuncionarioResponsavelVenc)

                ' TS_DataB18002577F is a nullable DateTime.
                Dim colvarTS_DataB18002577F As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_DataB18002577F
                    .ColumnName = "TS_DataB18002577F"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_DataB18002577F)

                ' Each of the four TS_ProgNT groups (N from 1 to 4) has three columns: _Data as
                ' DateTime, _Indice as 50-character text, and _Dias as Int32. The groups are
                ' identical apart from N, so a fifth would follow the same three blocks.
                Dim colvarTS_Prog1T_Data As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog1T_Data
                    .ColumnName = "TS_Prog1T_Data"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog1T_Data)

                ' TS_Prog1T_Indice is text, not a number, so ordering or arithmetic on it needs
                ' conversion first.
                Dim colvarTS_Prog1T_Indice As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog1T_Indice
                    .ColumnName = "TS_Prog1T_Indice"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog1T_Indice)

                ' TS_Prog1T_Dias is an Int32, so it holds whole days only.
                Dim colvarTS_Prog1T_Dias As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog1T_Dias
                    .ColumnName = "TS_Prog1T_Dias"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog1T_Dias)

                ' TS_Prog2T_Data starts the second group, with the same three types as the first.
                Dim colvarTS_Prog2T_Data As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog2T_Data
                    .ColumnName = "TS_Prog2T_Data"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog2T_Data)

                ' TS_Prog2T_Indice is 50-character text.
                Dim colvarTS_Prog2T_Indice As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog2T_Indice
                    .ColumnName = "TS_Prog2T_Indice"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog2T_Indice)

                ' TS_Prog2T_Dias is an Int32.
                Dim colvarTS_Prog2T_Dias As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog2T_Dias
                    .ColumnName = "TS_Prog2T_Dias"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog2T_Dias)

                ' TS_Prog3T_Data starts the third group.
                Dim colvarTS_Prog3T_Data As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog3T_Data
                    .ColumnName = "TS_Prog3T_Data"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog3T_Data)

                ' TS_Prog3T_Indice is 50-character text.
                Dim colvarTS_Prog3T_Indice As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog3T_Indice
                    .ColumnName = "TS_Prog3T_Indice"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog3T_Indice)

                ' TS_Prog3T_Dias is an Int32.
                Dim colvarTS_Prog3T_Dias As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog3T_Dias
                    .ColumnName = "TS_Prog3T_Dias"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog3T_Dias)

                ' TS_Prog4T_Data starts the fourth and last group.
                Dim colvarTS_Prog4T_Data As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog4T_Data
                    .ColumnName = "TS_Prog4T_Data"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog4T_Data)

                ' TS_Prog4T_Indice is 50-character text.
                Dim colvarTS_Prog4T_Indice As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog4T_Indice
                    .ColumnName = "TS_Prog4T_Indice"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog4T_Indice)

                ' TS_Prog4T_Dias is an Int32.
                Dim colvarTS_Prog4T_Dias As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTS_Prog4T_Dias
                    .ColumnName = "TS_Prog4T_Dias"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTS_Prog4T_Dias)

                ' TipoVencimentoMultimoeda is 50-character text.
                Dim colvarTipoVencimentoMultimoeda As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTipoVencimentoMultimoeda
                    .ColumnName = "TipoVencimentoMultimoeda"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTipoVencimentoMultimoeda)

                ' VencimentoBaseParaVencExtra is a nullable Double, so the value it holds is a
                ' floating-point approximation that should be rounded before display.
                Dim colvarVencimentoBaseParaVencExtra As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarVencimentoBaseParaVencExtra
                    .ColumnName = "VencimentoBaseParaVencExtra"
                    .DataType = DbType.Double
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarVencimentoBaseParaVencExtra)

                ' Filiacao1 and Filiacao2 are two identical 255-character text columns.
                Dim colvarFiliacao1 As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarFiliacao1
                    .ColumnName = "Filiacao1"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarFiliacao1)

                ' Filiacao2 repeats the definition of Filiacao1.
                Dim colvarFiliacao2 As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarFiliacao2
                    .ColumnName = "Filiacao2"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarFiliacao2)

                ' RegCrim_Descricao is 255-character text, and RegCrim_Emissao and
                ' RegCrim_Validade are two nullable DateTimes. The schema places no ordering rule
                ' between the two dates.
                Dim colvarRegCrim_Descricao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarRegCrim_Descricao
                    .ColumnName = "RegCrim_Descricao"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarRegCrim_Descricao)

                ' RegCrim_Emissao is a nullable DateTime.
                Dim colvarRegCrim_Emissao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarRegCrim_Emissao
                    .ColumnName = "RegCrim_Emissao"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarRegCrim_Emissao)

                ' RegCrim_Validade is a nullable DateTime.
                Dim colvarRegCrim_Validade As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarRegCrim_Validade
                    .ColumnName = "RegCrim_Validade"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarRegCrim_Validade)

                ' ObservacoesDoHorario is limited to 255 characters, unlike OBS, whose length is
                ' unbounded.
                Dim colvarObservacoesDoHorario As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarObservacoesDoHorario
                    .ColumnName = "ObservacoesDoHorario"
                    .DataType = DbType.AnsiString
                    .MaxLength = 255
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarObservacoesDoHorario)

                ' DataReposicDefinitiva is a nullable DateTime. EscalaoReposicDefinitiva below is
                ' 10-character text, a much tighter limit than the 50 allowed for ESCALAO.
                Dim colvarDataReposicDefinitiva As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarDataReposicDefinitiva
                    .ColumnName = "DataReposicDefinitiva"
                    .DataType = DbType.DateTime
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarDataReposicDefinitiva)

                ' With MaxLength 10, a value copied from ESCALAO that is longer than 10 characters
                ' exceeds this column's declared size.
                Dim colvarEscalaoReposicDefinitiva As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEscalaoReposicDefinitiva
                    .ColumnName = "EscalaoReposicDefinitiva"
                    .DataType = DbType.AnsiString
                    .MaxLength = 10
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEscalaoReposicDefinitiva)

                ' Estagio_Instituicao is 50-character text.
                Dim colvarEstagio_Instituicao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEstagio_Instituicao
                    .ColumnName = "Estagio_Instituicao"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEstagio_Instituicao)

                ' Estagio_NifOrientador_Unused is described here like any other 50-character text
                ' column, and it is registered in the schema all the same.
                Dim colvarEstagio_NifOrientador_Unused As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEstagio_NifOrientador_Unused
                    .ColumnName = "Estagio_NifOrientador_Unused"
                    .DataType = DbType.AnsiString
                    .MaxLength = 50
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEstagio_NifOrientador_Unused)

                ' Estagio_Semestre_Unused is a nullable Int32 and is registered in the schema like
                ' the other columns.
                Dim colvarEstagio_Semestre_Unused As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarEstagio_Semestre_Unused
                    .ColumnName = "Estagio_Semestre_Unused"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarEstagio_Semestre_Unused)

                ' GrauIncapacidade is an Int32, so it holds whole numbers only.
                Dim colvarGrauIncapacidade As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarGrauIncapacidade
                    .ColumnName = "GrauIncapacidade"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarGrauIncapacidade)

                ' IdMotivoAlteracaoEntidadeOrigem, IdMotivoEntradaEntidadeExercicioFuncoes and
                ' IdTipoMudancaSituacao are nullable Int32 columns, none flagged as a key.
                Dim colvarIdMotivoAlteracaoEntidadeOrigem As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIdMotivoAlteracaoEntidadeOrigem
                    .ColumnName = "IdMotivoAlteracaoEntidadeOrigem"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIdMotivoAlteracaoEntidadeOrigem)

                ' IdMotivoEntradaEntidadeExercicioFuncoes has the same Int32 definition.
                Dim colvarIdMotivoEntradaEntidadeExercicioFuncoes As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIdMotivoEntradaEntidadeExercicioFuncoes
                    .ColumnName = "IdMotivoEntradaEntidadeExercicioFuncoes"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIdMotivoEntradaEntidadeExercicioFuncoes)

                ' IdTipoMudancaSituacao is a nullable Int32.
                Dim colvarIdTipoMudancaSituacao As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarIdTipoMudancaSituacao
                    .ColumnName = "IdTipoMudancaSituacao"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarIdTipoMudancaSituacao)

                ' TabelaOrigemIRS is the last column added, so it takes the final position in the
                ' column collection.
                Dim colvarTabelaOrigemIRS As TableSchema.TableColumn = New TableSchema.TableColumn(migratedTableSchema)
                With colvarTabelaOrigemIRS
                    .ColumnName = "TabelaOrigemIRS"
                    .DataType = DbType.Int32
                    .MaxLength = 0
                    .AutoIncrement = False
                    .IsNullable = True
                    .IsPrimaryKey = False
                    .IsForeignKey = False
                    .IsReadOnly = False
                End With
                migratedTableSchema.Columns.Add(colvarTabelaOrigemIRS)

                ' Until this point the table existed only in a local variable, so neither the
                ' record class nor the provider could see a partly built column list. Only the
                ' finished table is assigned to the inherited BaseSchema. After that, the same
                ' object is registered with the provider under the name "Pessoal", the same name
                ' given to the table when it was constructed.
                BaseSchema = migratedTableSchema
                'Add this TableSchema to the provider.
                DataService.Providers("SubSonicProviderInovarPessoal").AddSchema("Pessoal", migratedTableSchema)
            End If
        End Sub

#End Region

    End Class

End Namespace
