Imports System
Imports SubSonic
Imports SubSonic.Utilities
Imports System.ComponentModel.DataAnnotations

Namespace LorroTix.DALVENC
    Partial Public Class Pessoal
        Inherits ActiveRecord(Of Pessoal)


#Region "Schema Accessor"

        ''' <summary>
        ''' Builds the in-memory description of dbo.Pessoal that the ActiveRecord base class uses to
        ''' map fields and generate SQL. It is Private Shared, so one definition serves every
        ''' Pessoal instance and nothing outside this class calls it directly. Every name, DbType,
        ''' length and flag below must agree with the live table. Generated statements follow this
        ''' definition, not the database, so a mismatch surfaces only when a query runs.
        ''' </summary>
        Private Shared Sub GetTableSchema()

            ' This guard runs the build and the provider registration only on a call that finds no
            ' schema yet. Later calls fall straight through to End Sub, so the 171 column objects
            ' are not rebuilt and the table is not added to the provider a second time. Any new
            ' column must go inside this block, or it would be added on every call.
            If RecordBase(Of Pessoal).IsSchemaInitialized = False Then
                ' The provider name selects which configured data provider, and so which
                ' connection, the table is read from and written to. The same literal is repeated
                ' at the registration at the end of the block, and the two must change together.
                ' TableType.Table declares this a table rather than a view.
                Dim schema As TableSchema.Table = New TableSchema.Table("Pessoal", TableType.Table, DataService.GetInstance("SubSonicProviderVencimentosP"))
                ' The collection must exist before the first Add below. Columns are appended in
                ' the order of these blocks, so a column's index in schema.Columns follows its
                ' position in this method. Adding a new column at the end leaves every existing
                ' index unchanged; inserting one in the middle shifts all the columns after it.
                schema.Columns = New TableSchema.TableColumnCollection
                ' "dbo" qualifies the table name in generated statements. If the table moved to a
                ' different SQL Server schema, this value would still point queries at
                ' dbo.Pessoal.
                schema.SchemaName = "dbo"
                'columns
                Dim colPk_Pessoal As TableSchema.TableColumn
                ' Every column block below follows the same steps. It constructs the column with
                ' the table it belongs to, names it, sets its DbType and length, sets the four
                ' flags, and then adds it. Passing schema to the constructor ties the column to
                ' this table object. The column still does not appear in schema.Columns until the
                ' Add call at the end of its block. A block that stopped before Add would leave a
                ' column object that the table definition never sees and no generated statement
                ' ever mentions.
                colPk_Pessoal = New TableSchema.TableColumn(schema)
                ' Pk_Pessoal is the name under which the key is read and written. Loading a single
                ' record by key, and matching a row for update or delete, both go through this
                ' string, so it must equal the table's key column name exactly. The variable name
                ' colPk_Pessoal plays no part in any statement. Only the ColumnName strings reach
                ' the database.
                colPk_Pessoal.ColumnName = "Pk_Pessoal"
                ' Int32 gives the key the range of a signed 32-bit integer, so the largest key the
                ' column can hold is 2,147,483,647. Code that keeps a Pessoal key in a variable
                ' needs Integer or a wider type. A 16-bit Short would overflow as soon as keys
                ' pass 32,767.
                colPk_Pessoal.DataType = DbType.Int32
                ' MaxLength is 0 here, as on the numeric, date and Boolean columns below, because
                ' a fixed-size type has no character length to record. The nonzero MaxLength
                ' values further down belong to the text columns, where they give the number of
                ' characters allowed.
                colPk_Pessoal.MaxLength = 0
                ' Pk_Pessoal is the only auto-increment column. The database assigns its value
                ' when a row is inserted, so a new record has no meaningful key until it has been
                ' saved, and code should not set it for a new record.
                colPk_Pessoal.AutoIncrement = True
                ' This is the only column declared non-nullable. Every other column below allows
                ' null, so a row can exist with only its key set, and any other field may come
                ' back as null on read.
                colPk_Pessoal.IsNullable = False
                ' Single-row updates and deletes identify the row by the primary key. Pk_Pessoal
                ' must therefore remain the one primary-key column both here and in the table; a
                ' second primary-key column would change how rows are matched.
                colPk_Pessoal.IsPrimaryKey = True
                ' The key is not declared as a foreign key. This definition therefore records no
                ' link from Pessoal's own identifier to any other table, and the key serves only
                ' as this table's row identity.
                colPk_Pessoal.IsForeignKey = False
                ' No column in this definition is marked read-only. Every column, including the
                ' audit and flag columns near the end, is therefore treated as writable when a
                ' record is saved.
                colPk_Pessoal.IsReadOnly = False
                ' This is the first Add on the collection created just above, so Pk_Pessoal sits
                ' at index 0 of schema.Columns. NOME and Sexo, added next, sit at indexes 1 and 2.
                schema.Columns.Add(colPk_Pessoal)

                ' The blocks from here on share one flag pattern: not auto-increment, nullable,
                ' not a primary or foreign key, not read-only. What sets each column apart is its
                ' name, DbType and MaxLength. Those three settings carry each column's rules, and
                ' a change to a column's type or size in the table has to be repeated in them.
                Dim colNOME As TableSchema.TableColumn
                colNOME = New TableSchema.TableColumn(schema)
                colNOME.ColumnName = "NOME"
                ' AnsiString maps to non-Unicode text (varchar): characters outside the database's
                ' code page are not stored faithfully. DbType.String columns such as DATA_NAS1,
                ' TELEF or NIB are Unicode instead. MaxLength counts characters, so NOME holds up
                ' to 255.
                colNOME.DataType = DbType.AnsiString
                colNOME.MaxLength = 255
                ' AutoIncrement = False means the database does not generate NOME. Whatever the
                ' record holds for it, including null, is what an insert writes.
                colNOME.AutoIncrement = False
                colNOME.IsNullable = True
                ' Only a column marked IsPrimaryKey identifies a row for single-row updates and
                ' deletes. With NOME marked False, two rows with the same NOME remain distinct
                ' records, and changing a NOME never changes which row a record maps to.
                colNOME.IsPrimaryKey = False
                colNOME.IsForeignKey = False
                colNOME.IsReadOnly = False
                ' Added second, NOME sits at index 1. Code that reaches columns by position rather
                ' than by name depends on the blocks staying in the order written here.
                schema.Columns.Add(colNOME)

                Dim colSexo As TableSchema.TableColumn
                colSexo = New TableSchema.TableColumn(schema)
                colSexo.ColumnName = "Sexo"
                ' Sexo is the only fixed-length column in the table. A fixed-length char column
                ' pads shorter values with trailing spaces. A one-character value saved here can
                ' therefore read back two characters long, and comparisons need to trim it or
                ' compare against the padded form.
                colSexo.DataType = DbType.AnsiStringFixedLength
                ' Two characters is also the upper bound, so a three-character value such as "Fem"
                ' does not fit. Values meant for this column must be one or two characters long
                ' before any padding is applied.
                colSexo.MaxLength = 2
                colSexo.AutoIncrement = False
                ' Sexo is nullable, so besides padded one- and two-character values a row can hold
                ' no value at all. A comparison against a padded value never matches such a row,
                ' and code that groups rows by Sexo gets the nulls as a separate group.
                colSexo.IsNullable = True
                colSexo.IsPrimaryKey = False
                colSexo.IsForeignKey = False
                colSexo.IsReadOnly = False
                schema.Columns.Add(colSexo)

                Dim colDATA_NAS As TableSchema.TableColumn
                colDATA_NAS = New TableSchema.TableColumn(schema)
                colDATA_NAS.ColumnName = "DATA_NAS"
                ' DATA_NAS is a DateTime. DATA_NAS1 below is a separate 50-character Unicode text
                ' column. Nothing in this definition ties the two together, so writing one leaves
                ' the other as it was.
                colDATA_NAS.DataType = DbType.DateTime
                ' DATA_NAS holds a date and time value rather than text, so sorting and range
                ' filters on it compare dates. The same operations on the text column DATA_NAS1
                ' compare characters instead. As text, "02-01-2000" sorts before "15-06-1999"
                ' because "0" comes before "1", even though the date is later.
                colDATA_NAS.MaxLength = 0
                colDATA_NAS.AutoIncrement = False
                colDATA_NAS.IsNullable = True
                colDATA_NAS.IsPrimaryKey = False
                colDATA_NAS.IsForeignKey = False
                colDATA_NAS.IsReadOnly = False
                schema.Columns.Add(colDATA_NAS)

                Dim colDATA_NAS1 As TableSchema.TableColumn
                colDATA_NAS1 = New TableSchema.TableColumn(schema)
                colDATA_NAS1.ColumnName = "DATA_NAS1"
                colDATA_NAS1.DataType = DbType.String
                ' DATA_NAS1 allows 50 Unicode characters, five times the 10 allowed by DATA_EMI1
                ' and DATA_VAL1. A value written here may therefore be too long to copy into those
                ' columns unchanged.
                colDATA_NAS1.MaxLength = 50
                colDATA_NAS1.AutoIncrement = False
                colDATA_NAS1.IsNullable = True
                colDATA_NAS1.IsPrimaryKey = False
                colDATA_NAS1.IsForeignKey = False
                colDATA_NAS1.IsReadOnly = False
                schema.Columns.Add(colDATA_NAS1)

                Dim colMORADA As TableSchema.TableColumn
                colMORADA = New TableSchema.TableColumn(schema)
                colMORADA.ColumnName = "MORADA"
                ' MORADA and CODPOST are two separate 255-character non-Unicode columns. Nothing
                ' here combines them, so any code that needs both values reads and writes each
                ' column on its own.
                colMORADA.DataType = DbType.AnsiString
                colMORADA.MaxLength = 255
                colMORADA.AutoIncrement = False
                colMORADA.IsNullable = True
                colMORADA.IsPrimaryKey = False
                colMORADA.IsForeignKey = False
                colMORADA.IsReadOnly = False
                schema.Columns.Add(colMORADA)

                Dim colCODPOST As TableSchema.TableColumn
                colCODPOST = New TableSchema.TableColumn(schema)
                colCODPOST.ColumnName = "CODPOST"
                ' CODPOST is 255-character text, while ID_CodPostal further down is Int32. Writing
                ' one leaves the other untouched, so the text and the numeric value can disagree
                ' unless the calling code sets both.
                colCODPOST.DataType = DbType.AnsiString
                colCODPOST.MaxLength = 255
                colCODPOST.AutoIncrement = False
                colCODPOST.IsNullable = True
                colCODPOST.IsPrimaryKey = False
                colCODPOST.IsForeignKey = False
                colCODPOST.IsReadOnly = False
                schema.Columns.Add(colCODPOST)

                Dim colTELEF As TableSchema.TableColumn
                colTELEF = New TableSchema.TableColumn(schema)
                colTELEF.ColumnName = "TELEF"
                ' TELEF is Unicode (DbType.String), as is Telemovel. Values can move between the
                ' two without any change of character set, as long as they stay within the
                ' 11-character limit both share.
                colTELEF.DataType = DbType.String
                ' TELEF and Telemovel allow 11 Unicode characters each. A number written with a
                ' country prefix, such as a 13-character value starting with +, or with spaces
                ' between digit groups, exceeds the column length.
                colTELEF.MaxLength = 11
                colTELEF.AutoIncrement = False
                colTELEF.IsNullable = True
                colTELEF.IsPrimaryKey = False
                colTELEF.IsForeignKey = False
                colTELEF.IsReadOnly = False
                schema.Columns.Add(colTELEF)

                Dim colTelemovel As TableSchema.TableColumn
                colTelemovel = New TableSchema.TableColumn(schema)
                colTelemovel.ColumnName = "Telemovel"
                colTelemovel.DataType = DbType.String
                ' Telemovel repeats TELEF's 11-character limit. Nine digits fit with two
                ' characters to spare, and nine digits with two separating spaces reach exactly
                ' 11. A third space makes 12 characters and does not fit.
                colTelemovel.MaxLength = 11
                colTelemovel.AutoIncrement = False
                colTelemovel.IsNullable = True
                colTelemovel.IsPrimaryKey = False
                colTelemovel.IsForeignKey = False
                colTelemovel.IsReadOnly = False
                schema.Columns.Add(colTelemovel)

                ' EMAIL is non-Unicode and limited to 50 characters. An address with characters
                ' outside the database's code page is not stored faithfully, and a longer one does
                ' not fit.
                Dim colEMAIL As TableSchema.TableColumn
                colEMAIL = New TableSchema.TableColumn(schema)
                colEMAIL.ColumnName = "EMAIL"
                colEMAIL.DataType = DbType.AnsiString
                colEMAIL.MaxLength = 50
                colEMAIL.AutoIncrement = False
                colEMAIL.IsNullable = True
                colEMAIL.IsPrimaryKey = False
                colEMAIL.IsForeignKey = False
                colEMAIL.IsReadOnly = False
                schema.Columns.Add(colEMAIL)

                Dim colNUMECAN As TableSchema.TableColumn
                colNUMECAN = New TableSchema.TableColumn(schema)
                colNUMECAN.ColumnName = "NUMECAN"
                colNUMECAN.DataType = DbType.String
                ' NUMECAN takes up to 10 Unicode characters. It is text rather than a number, so
                ' leading zeros are kept, unlike the Double identifier columns.
                colNUMECAN.MaxLength = 10
                colNUMECAN.AutoIncrement = False
                colNUMECAN.IsNullable = True
                colNUMECAN.IsPrimaryKey = False
                colNUMECAN.IsForeignKey = False
                colNUMECAN.IsReadOnly = False
                schema.Columns.Add(colNUMECAN)

                Dim colNUMERO_BI As TableSchema.TableColumn
                colNUMERO_BI = New TableSchema.TableColumn(schema)
                colNUMERO_BI.ColumnName = "NUMERO_BI"
                ' NUMERO_BI is a Double. A value stored here keeps no leading zeros and no
                ' letters: 0123456 is stored as 123456. Whole numbers are represented exactly only
                ' up to 9,007,199,254,740,992 (2^53). The same applies to NUMERO_CGA, NUMASSP,
                ' NUM_SINDIC, NUMFIL, NFILDEF and NUMTIT.
                colNUMERO_BI.DataType = DbType.Double
                ' Reading NUMERO_BI gives a Double, not text, so code that needs it as a string
                ' must convert and format it. Formatting a Double in .NET can produce exponent
                ' notation for very large magnitudes, for example 1E+15 instead of
                ' 1000000000000000. Leading zeros lost on storage are not restored by formatting.
                colNUMERO_BI.MaxLength = 0
                colNUMERO_BI.AutoIncrement = False
                colNUMERO_BI.IsNullable = True
                colNUMERO_BI.IsPrimaryKey = False
                colNUMERO_BI.IsForeignKey = False
                colNUMERO_BI.IsReadOnly = False
                schema.Columns.Add(colNUMERO_BI)

                Dim colARQUIVO As TableSchema.TableColumn
                colARQUIVO = New TableSchema.TableColumn(schema)
                colARQUIVO.ColumnName = "ARQUIVO"
                ' ARQUIVO takes up to 10 Unicode characters. A value of 11 to 50 characters fits
                ' NumArquivo further down but not this column.
                colARQUIVO.DataType = DbType.String
                colARQUIVO.MaxLength = 10
                colARQUIVO.AutoIncrement = False
                colARQUIVO.IsNullable = True
                colARQUIVO.IsPrimaryKey = False
                colARQUIVO.IsForeignKey = False
                colARQUIVO.IsReadOnly = False
                schema.Columns.Add(colARQUIVO)

                Dim colDATA_EMI As TableSchema.TableColumn
                colDATA_EMI = New TableSchema.TableColumn(schema)
                colDATA_EMI.ColumnName = "DATA_EMI"
                ' DATA_EMI and DATA_VAL are independent nullable DateTime columns. Nothing in this
                ' definition requires DATA_VAL to fall after DATA_EMI, so any check on the order
                ' of the two dates has to be done by the calling code.
                colDATA_EMI.DataType = DbType.DateTime
                colDATA_EMI.MaxLength = 0
                colDATA_EMI.AutoIncrement = False
                colDATA_EMI.IsNullable = True
                colDATA_EMI.IsPrimaryKey = False
                colDATA_EMI.IsForeignKey = False
                colDATA_EMI.IsReadOnly = False
                schema.Columns.Add(colDATA_EMI)

                Dim colDATA_VAL As TableSchema.TableColumn
                colDATA_VAL = New TableSchema.TableColumn(schema)
                colDATA_VAL.ColumnName = "DATA_VAL"
                ' DATA_VAL may be null for a row. A filter such as DATA_VAL < some date does not
                ' select rows where DATA_VAL is null, because a comparison with null is not true
                ' in SQL. A query that must include rows with no value has to test IS NULL as
                ' well.
                colDATA_VAL.DataType = DbType.DateTime
                colDATA_VAL.MaxLength = 0
                colDATA_VAL.AutoIncrement = False
                colDATA_VAL.IsNullable = True
                colDATA_VAL.IsPrimaryKey = False
                colDATA_VAL.IsForeignKey = False
                colDATA_VAL.IsReadOnly = False
                schema.Columns.Add(colDATA_VAL)

                ' DATA_EMI1 and DATA_VAL1 are 10-character text columns kept beside the DateTime
                ' columns DATA_EMI and DATA_VAL. Ten characters is exactly the length of a text
                ' such as 31-12-1999, and one more character does not fit. DATA_NAS1 allows 50
                ' characters instead.
                Dim colDATA_EMI1 As TableSchema.TableColumn
                colDATA_EMI1 = New TableSchema.TableColumn(schema)
                colDATA_EMI1.ColumnName = "DATA_EMI1"
                colDATA_EMI1.DataType = DbType.String
                ' Ten characters is enough for a date alone. Adding a time such as " 10:30" brings
                ' the example text from 10 to 16 characters, which does not fit. Only the date
                ' part of a value can be stored in this column.
                colDATA_EMI1.MaxLength = 10
                colDATA_EMI1.AutoIncrement = False
                colDATA_EMI1.IsNullable = True
                colDATA_EMI1.IsPrimaryKey = False
                colDATA_EMI1.IsForeignKey = False
                colDATA_EMI1.IsReadOnly = False
                schema.Columns.Add(colDATA_EMI1)

                Dim colDATA_VAL1 As TableSchema.TableColumn
                colDATA_VAL1 = New TableSchema.TableColumn(schema)
                colDATA_VAL1.ColumnName = "DATA_VAL1"
                colDATA_VAL1.DataType = DbType.String
                ' DATA_VAL1 has the same 10-character limit as DATA_EMI1. Turning DATA_VAL into
                ' text for this column needs a format that yields at most 10 characters, or the
                ' result does not fit.
                colDATA_VAL1.MaxLength = 10
                colDATA_VAL1.AutoIncrement = False
                colDATA_VAL1.IsNullable = True
                colDATA_VAL1.IsPrimaryKey = False
                colDATA_VAL1.IsForeignKey = False
                colDATA_VAL1.IsReadOnly = False
                schema.Columns.Add(colDATA_VAL1)

                Dim colESTADO As TableSchema.TableColumn
                colESTADO = New TableSchema.TableColumn(schema)
                colESTADO.ColumnName = "ESTADO"
                colESTADO.DataType = DbType.String
                ' ESTADO, DOCENTE and DECDEF each hold exactly one Unicode character at most, so a
                ' multi-character value does not fit in the column.
                colESTADO.MaxLength = 1
                colESTADO.AutoIncrement = False
                colESTADO.IsNullable = True
                colESTADO.IsPrimaryKey = False
                colESTADO.IsForeignKey = False
                colESTADO.IsReadOnly = False
                schema.Columns.Add(colESTADO)

                Dim colDOCENTE As TableSchema.TableColumn
                colDOCENTE = New TableSchema.TableColumn(schema)
                colDOCENTE.ColumnName = "DOCENTE"
                colDOCENTE.DataType = DbType.String
                ' DOCENTE holds one Unicode character, and as text any single character is
                ' accepted. "S", "s" and "1" are three distinct stored values, so code that
                ' compares them has to agree on one form.
                colDOCENTE.MaxLength = 1
                colDOCENTE.AutoIncrement = False
                colDOCENTE.IsNullable = True
                colDOCENTE.IsPrimaryKey = False
                colDOCENTE.IsForeignKey = False
                colDOCENTE.IsReadOnly = False
                schema.Columns.Add(colDOCENTE)

                Dim colVINC As TableSchema.TableColumn
                colVINC = New TableSchema.TableColumn(schema)
                colVINC.ColumnName = "VINC"
                colVINC.DataType = DbType.String
                ' VINC is two-character Unicode text and is a different column from the Int32
                ' Vinculo further down. Nothing here keeps the two consistent, so updating one
                ' leaves the other as it was.
                colVINC.MaxLength = 2
                colVINC.AutoIncrement = False
                colVINC.IsNullable = True
                colVINC.IsPrimaryKey = False
                colVINC.IsForeignKey = False
                colVINC.IsReadOnly = False
                schema.Columns.Add(colVINC)

                Dim colNHS As TableSchema.TableColumn
                colNHS = New TableSchema.TableColumn(schema)
                colNHS.ColumnName = "NHS"
                ' NHS and HCOMPLETO are Double, so fractional hour counts such as 22.5 are kept.
                ' HorasLectivas and HorasNLectivas further down are Int32 and hold whole numbers
                ' only, so mixing the two kinds in one calculation needs a conversion.
                colNHS.DataType = DbType.Double
                colNHS.MaxLength = 0
                colNHS.AutoIncrement = False
                colNHS.IsNullable = True
                colNHS.IsPrimaryKey = False
                colNHS.IsForeignKey = False
                colNHS.IsReadOnly = False
                schema.Columns.Add(colNHS)

                Dim colHCOMPLETO As TableSchema.TableColumn
                colHCOMPLETO = New TableSchema.TableColumn(schema)
                colHCOMPLETO.ColumnName = "HCOMPLETO"
                ' Because NHS and HCOMPLETO are both Double, dividing one by the other in .NET
                ' never throws. With HCOMPLETO = 0 the result is Infinity, or NaN if NHS is also
                ' 0. A null in either column has to be handled before any such arithmetic, since
                ' neither value can be read as a Double while it is null.
                colHCOMPLETO.DataType = DbType.Double
                colHCOMPLETO.MaxLength = 0
                colHCOMPLETO.AutoIncrement = False
                colHCOMPLETO.IsNullable = True
                colHCOMPLETO.IsPrimaryKey = False
                colHCOMPLETO.IsForeignKey = False
                colHCOMPLETO.IsReadOnly = False
                schema.Columns.Add(colHCOMPLETO)

                Dim colGR As TableSchema.TableColumn
                colGR = New TableSchema.TableColumn(schema)
                colGR.ColumnName = "GR"
                colGR.DataType = DbType.AnsiString
                ' GR allows up to 53 non-Unicode characters, a limit distinct from the 50 and 255
                ' used by most other text columns. A 54th character does not fit.
                colGR.MaxLength = 53
                colGR.AutoIncrement = False
                colGR.IsNullable = True
                colGR.IsPrimaryKey = False
                colGR.IsForeignKey = False
                colGR.IsReadOnly = False
                schema.Columns.Add(colGR)

                Dim colCAT As TableSchema.TableColumn
                colCAT = New TableSchema.TableColumn(schema)
                colCAT.ColumnName = "CAT"
                ' CAT is 255-character text, separate from the Int32 ID_Categoria that follows.
                ' Nothing in this definition keeps the text in step with the number, so a row can
                ' carry a CAT that does not correspond to its ID_Categoria.
                colCAT.DataType = DbType.AnsiString
                colCAT.MaxLength = 255
                colCAT.AutoIncrement = False
                colCAT.IsNullable = True
                colCAT.IsPrimaryKey = False
                colCAT.IsForeignKey = False
                colCAT.IsReadOnly = False
                schema.Columns.Add(colCAT)

                Dim colID_Categoria As TableSchema.TableColumn
                colID_Categoria = New TableSchema.TableColumn(schema)
                colID_Categoria.ColumnName = "ID_Categoria"
                ' ID_Categoria is declared as a plain Int32 with IsForeignKey = False. The same
                ' holds for every ID_, IDxxx, Fk_ and FK_ column below. This definition therefore
                ' declares no relation for them, and nothing here checks that a stored value
                ' exists in any other table.
                colID_Categoria.DataType = DbType.Int32
                colID_Categoria.MaxLength = 0
                colID_Categoria.AutoIncrement = False
                colID_Categoria.IsNullable = True
                colID_Categoria.IsPrimaryKey = False
                colID_Categoria.IsForeignKey = False
                colID_Categoria.IsReadOnly = False
                schema.Columns.Add(colID_Categoria)

                Dim colTABELA As TableSchema.TableColumn
                colTABELA = New TableSchema.TableColumn(schema)
                colTABELA.ColumnName = "TABELA"
                ' TABELA is a Double, so it can carry a fractional part. A whole value such as 3
                ' compares equal to the Integer 3. A value produced by arithmetic may differ from
                ' the expected decimal by a tiny fraction and then fail an exact equality test.
                colTABELA.DataType = DbType.Double
                colTABELA.MaxLength = 0
                colTABELA.AutoIncrement = False
                colTABELA.IsNullable = True
                colTABELA.IsPrimaryKey = False
                colTABELA.IsForeignKey = False
                colTABELA.IsReadOnly = False
                schema.Columns.Add(colTABELA)

                ' ESCALAO is 50-character non-Unicode text, while ESCALAO_SF further down is a
                ' Double. They are separate columns with different types, so a value cannot move
                ' between them without a conversion.
                Dim colESCALAO As TableSchema.TableColumn
                colESCALAO = New TableSchema.TableColumn(schema)
                colESCALAO.ColumnName = "ESCALAO"
                colESCALAO.DataType = DbType.AnsiString
                colESCALAO.MaxLength = 50
                colESCALAO.AutoIncrement = False
                colESCALAO.IsNullable = True
                colESCALAO.IsPrimaryKey = False
                colESCALAO.IsForeignKey = False
                colESCALAO.IsReadOnly = False
                schema.Columns.Add(colESCALAO)

                Dim colCF As TableSchema.TableColumn
                colCF = New TableSchema.TableColumn(schema)
                colCF.ColumnName = "CF"
                ' CF is a nullable Double. Reading it into a plain Double requires handling null
                ' first, because a Double variable cannot represent the absence of a value.
                colCF.DataType = DbType.Double
                colCF.MaxLength = 0
                colCF.AutoIncrement = False
                colCF.IsNullable = True
                colCF.IsPrimaryKey = False
                colCF.IsForeignKey = False
                colCF.IsReadOnly = False
                schema.Columns.Add(colCF)

                Dim colHABILIT As TableSchema.TableColumn
                colHABILIT = New TableSchema.TableColumn(schema)
                colHABILIT.ColumnName = "HABILIT"
                ' HABILIT is 255-character text, whereas HabilitDocencia further down is Int32.
                ' The two are independent columns, and this definition converts neither into the
                ' other.
                colHABILIT.DataType = DbType.AnsiString
                colHABILIT.MaxLength = 255
                colHABILIT.AutoIncrement = False
                colHABILIT.IsNullable = True
                colHABILIT.IsPrimaryKey = False
                colHABILIT.IsForeignKey = False
                colHABILIT.IsReadOnly = False
                schema.Columns.Add(colHABILIT)

                Dim colNUMFIL As TableSchema.TableColumn
                colNUMFIL = New TableSchema.TableColumn(schema)
                colNUMFIL.ColumnName = "NUMFIL"
                ' NUMFIL and NFILDEF are Doubles, and nothing here restricts them to whole
                ' numbers. A value such as 2.5 is as storable as 2, so code that expects whole
                ' counts has to check or round the values itself.
                colNUMFIL.DataType = DbType.Double
                colNUMFIL.MaxLength = 0
                colNUMFIL.AutoIncrement = False
                colNUMFIL.IsNullable = True
                colNUMFIL.IsPrimaryKey = False
                colNUMFIL.IsForeignKey = False
                colNUMFIL.IsReadOnly = False
                schema.Columns.Add(colNUMFIL)

                Dim colNFILDEF As TableSchema.TableColumn
                colNFILDEF = New TableSchema.TableColumn(schema)
                colNFILDEF.ColumnName = "NFILDEF"
                colNFILDEF.DataType = DbType.Double
                colNFILDEF.MaxLength = 0
                colNFILDEF.AutoIncrement = False
                colNFILDEF.IsNullable = True
                colNFILDEF.IsPrimaryKey = False
                colNFILDEF.IsForeignKey = False
                colNFILDEF.IsReadOnly = False
                schema.Columns.Add(colNFILDEF)

                Dim colABONOS As TableSchema.TableColumn
                colABONOS = New TableSchema.TableColumn(schema)
                colABONOS.ColumnName = "ABONOS"
                ' ABONOS is a nullable Double, so a row with no value reads back as null rather
                ' than 0. SQL's SUM ignores nulls: over three rows holding 10, null and 5 it gives
                ' 15. The same rows added one by one in .NET code need the null handled
                ' explicitly.
                colABONOS.DataType = DbType.Double
                colABONOS.MaxLength = 0
                colABONOS.AutoIncrement = False
                colABONOS.IsNullable = True
                colABONOS.IsPrimaryKey = False
                colABONOS.IsForeignKey = False
                colABONOS.IsReadOnly = False
                schema.Columns.Add(colABONOS)

                Dim colESCALAO_SF As TableSchema.TableColumn
                colESCALAO_SF = New TableSchema.TableColumn(schema)
                colESCALAO_SF.ColumnName = "ESCALAO_SF"
                colESCALAO_SF.DataType = DbType.Double
                colESCALAO_SF.MaxLength = 0
                colESCALAO_SF.AutoIncrement = False
                colESCALAO_SF.IsNullable = True
                colESCALAO_SF.IsPrimaryKey = False
                colESCALAO_SF.IsForeignKey = False
                colESCALAO_SF.IsReadOnly = False
                schema.Columns.Add(colESCALAO_SF)

                Dim colNUMTIT As TableSchema.TableColumn
                colNUMTIT = New TableSchema.TableColumn(schema)
                colNUMTIT.ColumnName = "NUMTIT"
                colNUMTIT.DataType = DbType.Double
                colNUMTIT.MaxLength = 0
                colNUMTIT.AutoIncrement = False
                colNUMTIT.IsNullable = True
                colNUMTIT.IsPrimaryKey = False
                colNUMTIT.IsForeignKey = False
                colNUMTIT.IsReadOnly = False
                schema.Columns.Add(colNUMTIT)

                Dim colDECDEF As TableSchema.TableColumn
                colDECDEF = New TableSchema.TableColumn(schema)
                colDECDEF.ColumnName = "DECDEF"
                colDECDEF.DataType = DbType.String
                colDECDEF.MaxLength = 1
                colDECDEF.AutoIncrement = False
                colDECDEF.IsNullable = True
                colDECDEF.IsPrimaryKey = False
                colDECDEF.IsForeignKey = False
                colDECDEF.IsReadOnly = False
                schema.Columns.Add(colDECDEF)

                Dim colCONSBF As TableSchema.TableColumn
                colCONSBF = New TableSchema.TableColumn(schema)
                colCONSBF.ColumnName = "CONSBF"
                ' CONSBF shares the 255-character non-Unicode type of MORADA, CAT and HABILIT. A
                ' value taken from any of those columns fits here without being shortened.
                colCONSBF.DataType = DbType.AnsiString
                colCONSBF.MaxLength = 255
                colCONSBF.AutoIncrement = False
                colCONSBF.IsNullable = True
                colCONSBF.IsPrimaryKey = False
                colCONSBF.IsForeignKey = False
                colCONSBF.IsReadOnly = False
                schema.Columns.Add(colCONSBF)

                Dim colREPFIN As TableSchema.TableColumn
                colREPFIN = New TableSchema.TableColumn(schema)
                colREPFIN.ColumnName = "REPFIN"
                colREPFIN.DataType = DbType.AnsiString
                ' REPFIN is 50-character non-Unicode text. A value of 51 characters or more does
                ' not fit, which is a tighter limit than the 255 of the free-text columns around
                ' it.
                colREPFIN.MaxLength = 50
                colREPFIN.AutoIncrement = False
                colREPFIN.IsNullable = True
                colREPFIN.IsPrimaryKey = False
                colREPFIN.IsForeignKey = False
                colREPFIN.IsReadOnly = False
                schema.Columns.Add(colREPFIN)

                Dim colNIB As TableSchema.TableColumn
                colNIB = New TableSchema.TableColumn(schema)
                colNIB.ColumnName = "NIB"
                ' NIB holds at most 24 Unicode characters. A value with separators added that goes
                ' past 24 characters does not fit. IBAN further down is a separate 50-character
                ' column, and nothing here derives one from the other.
                colNIB.DataType = DbType.String
                colNIB.MaxLength = 24
                colNIB.AutoIncrement = False
                colNIB.IsNullable = True
                colNIB.IsPrimaryKey = False
                colNIB.IsForeignKey = False
                colNIB.IsReadOnly = False
                schema.Columns.Add(colNIB)

                Dim colBANCO As TableSchema.TableColumn
                colBANCO = New TableSchema.TableColumn(schema)
                colBANCO.ColumnName = "BANCO"
                colBANCO.DataType = DbType.String
                ' BANCO is Unicode text limited to 20 characters, while BALCAO below is
                ' non-Unicode and allows 50. A value that fits one does not necessarily fit the
                ' other.
                colBANCO.MaxLength = 20
                colBANCO.AutoIncrement = False
                colBANCO.IsNullable = True
                colBANCO.IsPrimaryKey = False
                colBANCO.IsForeignKey = False
                colBANCO.IsReadOnly = False
                schema.Columns.Add(colBANCO)

                Dim colBALCAO As TableSchema.TableColumn
                colBALCAO = New TableSchema.TableColumn(schema)
                colBALCAO.ColumnName = "BALCAO"
                colBALCAO.DataType = DbType.AnsiString
                colBALCAO.MaxLength = 50
                colBALCAO.AutoIncrement = False
                colBALCAO.IsNullable = True
                colBALCAO.IsPrimaryKey = False
                colBALCAO.IsForeignKey = False
                colBALCAO.IsReadOnly = False
                schema.Columns.Add(colBALCAO)

                Dim colNUMERO_CGA As TableSchema.TableColumn
                colNUMERO_CGA = New TableSchema.TableColumn(schema)
                colNUMERO_CGA.ColumnName = "NUMERO_CGA"
                colNUMERO_CGA.DataType = DbType.Double
                colNUMERO_CGA.MaxLength = 0
                colNUMERO_CGA.AutoIncrement = False
                colNUMERO_CGA.IsNullable = True
                colNUMERO_CGA.IsPrimaryKey = False
                colNUMERO_CGA.IsForeignKey = False
                colNUMERO_CGA.IsReadOnly = False
                schema.Columns.Add(colNUMERO_CGA)

                Dim colTAXAIRS As TableSchema.TableColumn
                colTAXAIRS = New TableSchema.TableColumn(schema)
                colTAXAIRS.ColumnName = "TAXAIRS"
                ' TAXAIRS is a Double, so fractional rates such as 12.5 are stored as given. It is
                ' nullable like the rest, so a missing rate reads back as null rather than 0.
                colTAXAIRS.DataType = DbType.Double
                colTAXAIRS.MaxLength = 0
                colTAXAIRS.AutoIncrement = False
                colTAXAIRS.IsNullable = True
                colTAXAIRS.IsPrimaryKey = False
                colTAXAIRS.IsForeignKey = False
                colTAXAIRS.IsReadOnly = False
                schema.Columns.Add(colTAXAIRS)

                ' NUMEROADSE is Unicode text of at most 12 characters. Being text, it keeps
                ' leading zeros, which a Double column such as NUMERO_CGA would drop.
                Dim colNUMEROADSE As TableSchema.TableColumn
                colNUMEROADSE = New TableSchema.TableColumn(schema)
                colNUMEROADSE.ColumnName = "NUMEROADSE"
                colNUMEROADSE.DataType = DbType.String
                colNUMEROADSE.MaxLength = 12
                colNUMEROADSE.AutoIncrement = False
                colNUMEROADSE.IsNullable = True
                colNUMEROADSE.IsPrimaryKey = False
                colNUMEROADSE.IsForeignKey = False
                colNUMEROADSE.IsReadOnly = False
                schema.Columns.Add(colNUMEROADSE)

                Dim colINDICE As TableSchema.TableColumn
                colINDICE = New TableSchema.TableColumn(schema)
                colINDICE.ColumnName = "INDICE"
                ' INDICE is a Double, so a decimal such as 1.15 is stored as the nearest binary
                ' fraction rather than exactly. Multiplying it by another Double can give a result
                ' slightly off the decimal answer. This matters when results are compared for
                ' equality or rounded at a boundary such as .5.
                colINDICE.DataType = DbType.Double
                colINDICE.MaxLength = 0
                colINDICE.AutoIncrement = False
                colINDICE.IsNullable = True
                colINDICE.IsPrimaryKey = False
                colINDICE.IsForeignKey = False
                colINDICE.IsReadOnly = False
                schema.Columns.Add(colINDICE)

                Dim colNUMASSP As TableSchema.TableColumn
                colNUMASSP = New TableSchema.TableColumn(schema)
                colNUMASSP.ColumnName = "NUMASSP"
                colNUMASSP.DataType = DbType.Double
                colNUMASSP.MaxLength = 0
                colNUMASSP.AutoIncrement = False
                colNUMASSP.IsNullable = True
                colNUMASSP.IsPrimaryKey = False
                colNUMASSP.IsForeignKey = False
                colNUMASSP.IsReadOnly = False
                schema.Columns.Add(colNUMASSP)

                Dim colCAIXA_ME As TableSchema.TableColumn
                colCAIXA_ME = New TableSchema.TableColumn(schema)
                colCAIXA_ME.ColumnName = "CAIXA_ME"
                ' CAIXA_ME and CAIXA_MF are two nullable Doubles declared back to back. Nothing
                ' ties one to the other, so either can be set while the other stays null.
                colCAIXA_ME.DataType = DbType.Double
                colCAIXA_ME.MaxLength = 0
                colCAIXA_ME.AutoIncrement = False
                colCAIXA_ME.IsNullable = True
                colCAIXA_ME.IsPrimaryKey = False
                colCAIXA_ME.IsForeignKey = False
                colCAIXA_ME.IsReadOnly = False
                schema.Columns.Add(colCAIXA_ME)

                Dim colCAIXA_MF As TableSchema.TableColumn
                colCAIXA_MF = New TableSchema.TableColumn(schema)
                colCAIXA_MF.ColumnName = "CAIXA_MF"
                colCAIXA_MF.DataType = DbType.Double
                colCAIXA_MF.MaxLength = 0
                colCAIXA_MF.AutoIncrement = False
                colCAIXA_MF.IsNullable = True
                colCAIXA_MF.IsPrimaryKey = False
                colCAIXA_MF.IsForeignKey = False
                colCAIXA_MF.IsReadOnly = False
                schema.Columns.Add(colCAIXA_MF)

                Dim colSEGURO As TableSchema.TableColumn
                colSEGURO = New TableSchema.TableColumn(schema)
                colSEGURO.ColumnName = "SEGURO"
                ' SEGURO and SEGURO2 are independent Double columns. In SQL the expression SEGURO
                ' + SEGURO2 is null whenever either side is null, so with SEGURO = 20 and SEGURO2
                ' null the total is null, not 20. A total has to treat a missing value as zero
                ' explicitly if that is the intent.
                colSEGURO.DataType = DbType.Double
                colSEGURO.MaxLength = 0
                colSEGURO.AutoIncrement = False
                colSEGURO.IsNullable = True
                colSEGURO.IsPrimaryKey = False
                colSEGURO.IsForeignKey = False
                colSEGURO.IsReadOnly = False
                schema.Columns.Add(colSEGURO)

                Dim colSEGURO2 As TableSchema.TableColumn
                colSEGURO2 = New TableSchema.TableColumn(schema)
                colSEGURO2.ColumnName = "SEGURO2"
                colSEGURO2.DataType = DbType.Double
                colSEGURO2.MaxLength = 0
                colSEGURO2.AutoIncrement = False
                colSEGURO2.IsNullable = True
                colSEGURO2.IsPrimaryKey = False
                colSEGURO2.IsForeignKey = False
                colSEGURO2.IsReadOnly = False
                schema.Columns.Add(colSEGURO2)

                Dim colSINDICATO As TableSchema.TableColumn
                colSINDICATO = New TableSchema.TableColumn(schema)
                colSINDICATO.ColumnName = "SINDICATO"
                ' SINDICATO and NUM_SINDIC, declared next, are separate Doubles. Setting one does
                ' not set the other, and either may be null while the other holds a value.
                colSINDICATO.DataType = DbType.Double
                colSINDICATO.MaxLength = 0
                colSINDICATO.AutoIncrement = False
                colSINDICATO.IsNullable = True
                colSINDICATO.IsPrimaryKey = False
                colSINDICATO.IsForeignKey = False
                colSINDICATO.IsReadOnly = False
                schema.Columns.Add(colSINDICATO)

                Dim colNUM_SINDIC As TableSchema.TableColumn
                colNUM_SINDIC = New TableSchema.TableColumn(schema)
                colNUM_SINDIC.ColumnName = "NUM_SINDIC"
                colNUM_SINDIC.DataType = DbType.Double
                colNUM_SINDIC.MaxLength = 0
                colNUM_SINDIC.AutoIncrement = False
                colNUM_SINDIC.IsNullable = True
                colNUM_SINDIC.IsPrimaryKey = False
                colNUM_SINDIC.IsForeignKey = False
                colNUM_SINDIC.IsReadOnly = False
                schema.Columns.Add(colNUM_SINDIC)

                Dim colDATATC As TableSchema.TableColumn
                colDATATC = New TableSchema.TableColumn(schema)
                colDATATC.ColumnName = "DATATC"
                ' DATATC, DATASAI and DATAINIC are independent nullable DateTime columns. Nothing
                ' in this definition orders them, so a row can hold a DATASAI earlier than its
                ' DATAINIC. Any check on their order is left to calling code.
                colDATATC.DataType = DbType.DateTime
                colDATATC.MaxLength = 0
                colDATATC.AutoIncrement = False
                colDATATC.IsNullable = True
                colDATATC.IsPrimaryKey = False
                colDATATC.IsForeignKey = False
                colDATATC.IsReadOnly = False
                schema.Columns.Add(colDATATC)

                Dim colDATASAI As TableSchema.TableColumn
                colDATASAI = New TableSchema.TableColumn(schema)
                colDATASAI.ColumnName = "DATASAI"
                colDATASAI.DataType = DbType.DateTime
                colDATASAI.MaxLength = 0
                colDATASAI.AutoIncrement = False
                colDATASAI.IsNullable = True
                colDATASAI.IsPrimaryKey = False
                colDATASAI.IsForeignKey = False
                colDATASAI.IsReadOnly = False
                schema.Columns.Add(colDATASAI)

                Dim colDATAINIC As TableSchema.TableColumn
                colDATAINIC = New TableSchema.TableColumn(schema)
                colDATAINIC.ColumnName = "DATAINIC"
                colDATAINIC.DataType = DbType.DateTime
                colDATAINIC.MaxLength = 0
                colDATAINIC.AutoIncrement = False
                colDATAINIC.IsNullable = True
                colDATAINIC.IsPrimaryKey = False
                colDATAINIC.IsForeignKey = False
                colDATAINIC.IsReadOnly = False
                schema.Columns.Add(colDATAINIC)

                ' DATATC1, DATASAI1 and DATAINIC1 are likewise 10-character text columns beside
                ' the DateTime columns DATATC, DATASAI and DATAINIC. The pairs are independent
                ' columns, so each must be written on its own.
                Dim colDATATC1 As TableSchema.TableColumn
                colDATATC1 = New TableSchema.TableColumn(schema)
                colDATATC1.ColumnName = "DATATC1"
                colDATATC1.DataType = DbType.String
                colDATATC1.MaxLength = 10
                colDATATC1.AutoIncrement = False
                colDATATC1.IsNullable = True
                colDATATC1.IsPrimaryKey = False
                colDATATC1.IsForeignKey = False
                colDATATC1.IsReadOnly = False
                schema.Columns.Add(colDATATC1)

                Dim colDATASAI1 As TableSchema.TableColumn
                colDATASAI1 = New TableSchema.TableColumn(schema)
                colDATASAI1.ColumnName = "DATASAI1"
                colDATASAI1.DataType = DbType.String
                colDATASAI1.MaxLength = 10
                colDATASAI1.AutoIncrement = False
                colDATASAI1.IsNullable = True
                colDATASAI1.IsPrimaryKey = False
                colDATASAI1.IsForeignKey = False
                colDATASAI1.IsReadOnly = False
                schema.Columns.Add(colDATASAI1)

                Dim colDATAINIC1 As TableSchema.TableColumn
                colDATAINIC1 = New TableSchema.TableColumn(schema)
                colDATAINIC1.ColumnName = "DATAINIC1"
                colDATAINIC1.DataType = DbType.String
                colDATAINIC1.MaxLength = 10
                colDATAINIC1.AutoIncrement = False
                colDATAINIC1.IsNullable = True
                colDATAINIC1.IsPrimaryKey = False
                colDATAINIC1.IsForeignKey = False
                colDATAINIC1.IsReadOnly = False
                schema.Columns.Add(colDATAINIC1)

                Dim colSITUAC As TableSchema.TableColumn
                colSITUAC = New TableSchema.TableColumn(schema)
                colSITUAC.ColumnName = "SITUAC"
                ' SITUAC is 255-character text. Situacao (Int32), DescricaoSituacao (255-character
                ' text) and OndeSituacao further down are three more independent columns. Nothing
                ' here keeps any of them consistent with the others, so each is read and written
                ' on its own.
                colSITUAC.DataType = DbType.AnsiString
                colSITUAC.MaxLength = 255
                colSITUAC.AutoIncrement = False
                colSITUAC.IsNullable = True
                colSITUAC.IsPrimaryKey = False
                colSITUAC.IsForeignKey = False
                colSITUAC.IsReadOnly = False
                schema.Columns.Add(colSITUAC)

                Dim colOBS As TableSchema.TableColumn
                colOBS = New TableSchema.TableColumn(schema)
                colOBS.ColumnName = "OBS"
                colOBS.DataType = DbType.AnsiString
                ' Integer.MaxValue (2,147,483,647) is the length given for an unbounded text
                ' column. OBS is the only column here without a practical size cap, and it is
                ' non-Unicode like NOME.
                colOBS.MaxLength = Integer.MaxValue
                colOBS.AutoIncrement = False
                colOBS.IsNullable = True
                colOBS.IsPrimaryKey = False
                colOBS.IsForeignKey = False
                colOBS.IsReadOnly = False
                ' OBS follows SITUAC in column order. Because its length is unbounded, a single
                ' row's OBS can be larger than all its other columns combined. This matters to
                ' code that loads many Pessoal rows at once.
                schema.Columns.Add(colOBS)

                Dim colID_EstadoCivil As TableSchema.TableColumn
                colID_EstadoCivil = New TableSchema.TableColumn(schema)
                colID_EstadoCivil.ColumnName = "ID_EstadoCivil"
                ' ID_EstadoCivil is a nullable Int32, so a record with no value reads back as
                ' null. Code that converts it to a plain Integer must handle null first, since an
                ' Integer cannot hold null.
                colID_EstadoCivil.DataType = DbType.Int32
                colID_EstadoCivil.MaxLength = 0
                colID_EstadoCivil.AutoIncrement = False
                colID_EstadoCivil.IsNullable = True
                colID_EstadoCivil.IsPrimaryKey = False
                colID_EstadoCivil.IsForeignKey = False
                colID_EstadoCivil.IsReadOnly = False
                schema.Columns.Add(colID_EstadoCivil)

                Dim colID_CodPostal As TableSchema.TableColumn
                colID_CodPostal = New TableSchema.TableColumn(schema)
                colID_CodPostal.ColumnName = "ID_CodPostal"
                colID_CodPostal.DataType = DbType.Int32
                colID_CodPostal.MaxLength = 0
                colID_CodPostal.AutoIncrement = False
                colID_CodPostal.IsNullable = True
                colID_CodPostal.IsPrimaryKey = False
                colID_CodPostal.IsForeignKey = False
                colID_CodPostal.IsReadOnly = False
                schema.Columns.Add(colID_CodPostal)

                Dim colID_Arquivo As TableSchema.TableColumn
                colID_Arquivo = New TableSchema.TableColumn(schema)
                colID_Arquivo.ColumnName = "ID_Arquivo"
                ' ID_Arquivo is Int32, so it cannot keep the leading zeros or letters that the
                ' text columns ARQUIVO and NumArquivo can hold. Copying a text value into it
                ' requires a conversion that drops both.
                colID_Arquivo.DataType = DbType.Int32
                colID_Arquivo.MaxLength = 0
                colID_Arquivo.AutoIncrement = False
                colID_Arquivo.IsNullable = True
                colID_Arquivo.IsPrimaryKey = False
                colID_Arquivo.IsForeignKey = False
                colID_Arquivo.IsReadOnly = False
                schema.Columns.Add(colID_Arquivo)

                Dim colID_FuncResponsavel As TableSchema.TableColumn
                colID_FuncResponsavel = New TableSchema.TableColumn(schema)
                colID_FuncResponsavel.ColumnName = "ID_FuncResponsavel"
                ' ID_FuncResponsavel is another Int32 with no relation declared. A value of 0 and
                ' a null are distinct stored states, and this definition does not say which one
                ' marks the absence of a value.
                colID_FuncResponsavel.DataType = DbType.Int32
                colID_FuncResponsavel.MaxLength = 0
                colID_FuncResponsavel.AutoIncrement = False
                colID_FuncResponsavel.IsNullable = True
                colID_FuncResponsavel.IsPrimaryKey = False
                colID_FuncResponsavel.IsForeignKey = False
                colID_FuncResponsavel.IsReadOnly = False
                schema.Columns.Add(colID_FuncResponsavel)

                Dim colActivo As TableSchema.TableColumn
                colActivo = New TableSchema.TableColumn(schema)
                colActivo.ColumnName = "Activo"
                ' Activo is a nullable Boolean. Besides True and False a row can hold no value, so
                ' code reading it must treat null as a third state rather than assume it means
                ' False. The same holds for every Boolean column in this table.
                colActivo.DataType = DbType.Boolean
                colActivo.MaxLength = 0
                colActivo.AutoIncrement = False
                colActivo.IsNullable = True
                colActivo.IsPrimaryKey = False
                colActivo.IsForeignKey = False
                colActivo.IsReadOnly = False
                schema.Columns.Add(colActivo)

                Dim colExtra As TableSchema.TableColumn
                colExtra = New TableSchema.TableColumn(schema)
                colExtra.ColumnName = "Extra"
                ' Extra is 10-character Unicode text, not a Boolean or a number. Any string of up
                ' to 10 characters is accepted, including one that looks like a flag or a number.
                colExtra.DataType = DbType.String
                colExtra.MaxLength = 10
                colExtra.AutoIncrement = False
                colExtra.IsNullable = True
                colExtra.IsPrimaryKey = False
                colExtra.IsForeignKey = False
                colExtra.IsReadOnly = False
                schema.Columns.Add(colExtra)

                Dim colPertenceEscola As TableSchema.TableColumn
                colPertenceEscola = New TableSchema.TableColumn(schema)
                colPertenceEscola.ColumnName = "PertenceEscola"
                ' PertenceEscola, PertenceZona, Destacado and Requisitado are four separate
                ' nullable Booleans. Nothing here prevents more than one of them from being True
                ' in the same row.
                colPertenceEscola.DataType = DbType.Boolean
                colPertenceEscola.MaxLength = 0
                colPertenceEscola.AutoIncrement = False
                colPertenceEscola.IsNullable = True
                colPertenceEscola.IsPrimaryKey = False
                colPertenceEscola.IsForeignKey = False
                colPertenceEscola.IsReadOnly = False
                schema.Columns.Add(colPertenceEscola)

                Dim colPertenceZona As TableSchema.TableColumn
                colPertenceZona = New TableSchema.TableColumn(schema)
                colPertenceZona.ColumnName = "PertenceZona"
                colPertenceZona.DataType = DbType.Boolean
                colPertenceZona.MaxLength = 0
                colPertenceZona.AutoIncrement = False
                colPertenceZona.IsNullable = True
                colPertenceZona.IsPrimaryKey = False
                colPertenceZona.IsForeignKey = False
                colPertenceZona.IsReadOnly = False
                schema.Columns.Add(colPertenceZona)

                Dim colDestacado As TableSchema.TableColumn
                colDestacado = New TableSchema.TableColumn(schema)
                colDestacado.ColumnName = "Destacado"
                colDestacado.DataType = DbType.Boolean
                colDestacado.MaxLength = 0
                colDestacado.AutoIncrement = False
                colDestacado.IsNullable = True
                colDestacado.IsPrimaryKey = False
                colDestacado.IsForeignKey = False
                colDestacado.IsReadOnly = False
                schema.Columns.Add(colDestacado)

                Dim colRequisitado As TableSchema.TableColumn
                colRequisitado = New TableSchema.TableColumn(schema)
                colRequisitado.ColumnName = "Requisitado"
                colRequisitado.DataType = DbType.Boolean
                colRequisitado.MaxLength = 0
                colRequisitado.AutoIncrement = False
                colRequisitado.IsNullable = True
                colRequisitado.IsPrimaryKey = False
                colRequisitado.IsForeignKey = False
                colRequisitado.IsReadOnly = False
                schema.Columns.Add(colRequisitado)

                Dim colOndeEscola As TableSchema.TableColumn
                colOndeEscola = New TableSchema.TableColumn(schema)
                colOndeEscola.ColumnName = "OndeEscola"
                ' OndeEscola is 255-character text, and Escola further down is Int32. They are
                ' separate columns, so filling one leaves the other unchanged.
                colOndeEscola.DataType = DbType.AnsiString
                colOndeEscola.MaxLength = 255
                colOndeEscola.AutoIncrement = False
                colOndeEscola.IsNullable = True
                colOndeEscola.IsPrimaryKey = False
                colOndeEscola.IsForeignKey = False
                colOndeEscola.IsReadOnly = False
                schema.Columns.Add(colOndeEscola)

                Dim colOndeSituacao As TableSchema.TableColumn
                colOndeSituacao = New TableSchema.TableColumn(schema)
                colOndeSituacao.ColumnName = "OndeSituacao"
                colOndeSituacao.DataType = DbType.AnsiString
                colOndeSituacao.MaxLength = 255
                colOndeSituacao.AutoIncrement = False
                colOndeSituacao.IsNullable = True
                colOndeSituacao.IsPrimaryKey = False
                colOndeSituacao.IsForeignKey = False
                colOndeSituacao.IsReadOnly = False
                schema.Columns.Add(colOndeSituacao)

                Dim colDataConcProf As TableSchema.TableColumn
                colDataConcProf = New TableSchema.TableColumn(schema)
                colDataConcProf.ColumnName = "DataConcProf"
                ' DataConcProf is a nullable DateTime with no companion text column. DATA_EMI and
                ' DATA_VAL, by contrast, have DATA_EMI1 and DATA_VAL1 beside them.
                colDataConcProf.DataType = DbType.DateTime
                colDataConcProf.MaxLength = 0
                colDataConcProf.AutoIncrement = False
                colDataConcProf.IsNullable = True
                colDataConcProf.IsPrimaryKey = False
                colDataConcProf.IsForeignKey = False
                colDataConcProf.IsReadOnly = False
                schema.Columns.Add(colDataConcProf)

                Dim colIDEscalaoGrupo As TableSchema.TableColumn
                colIDEscalaoGrupo = New TableSchema.TableColumn(schema)
                colIDEscalaoGrupo.ColumnName = "IDEscalaoGrupo"
                ' IDEscalaoGrupo is Int32 with no relation declared. ESCALAO (text) and ESCALAO_SF
                ' (Double) are further separate columns, so the table carries three differently
                ' typed ESCALAO values that calling code must keep in step itself.
                colIDEscalaoGrupo.DataType = DbType.Int32
                colIDEscalaoGrupo.MaxLength = 0
                colIDEscalaoGrupo.AutoIncrement = False
                colIDEscalaoGrupo.IsNullable = True
                colIDEscalaoGrupo.IsPrimaryKey = False
                colIDEscalaoGrupo.IsForeignKey = False
                colIDEscalaoGrupo.IsReadOnly = False
                schema.Columns.Add(colIDEscalaoGrupo)

                Dim colDR As TableSchema.TableColumn
                colDR = New TableSchema.TableColumn(schema)
                colDR.ColumnName = "DR"
                ' DR, DataDR and ClassifDR are declared one after another: a nullable DateTime
                ' between two 50-character texts. Nothing here requires DataDR or ClassifDR to be
                ' set when DR is, or the reverse.
                colDR.DataType = DbType.AnsiString
                colDR.MaxLength = 50
                colDR.AutoIncrement = False
                colDR.IsNullable = True
                colDR.IsPrimaryKey = False
                colDR.IsForeignKey = False
                colDR.IsReadOnly = False
                schema.Columns.Add(colDR)

                Dim colDataDR As TableSchema.TableColumn
                colDataDR = New TableSchema.TableColumn(schema)
                colDataDR.ColumnName = "DataDR"
                colDataDR.DataType = DbType.DateTime
                colDataDR.MaxLength = 0
                colDataDR.AutoIncrement = False
                colDataDR.IsNullable = True
                colDataDR.IsPrimaryKey = False
                colDataDR.IsForeignKey = False
                colDataDR.IsReadOnly = False
                schema.Columns.Add(colDataDR)

                Dim colClassifDR As TableSchema.TableColumn
                colClassifDR = New TableSchema.TableColumn(schema)
                colClassifDR.ColumnName = "ClassifDR"
                colClassifDR.DataType = DbType.AnsiString
                colClassifDR.MaxLength = 50
                colClassifDR.AutoIncrement = False
                colClassifDR.IsNullable = True
                colClassifDR.IsPrimaryKey = False
                colClassifDR.IsForeignKey = False
                colClassifDR.IsReadOnly = False
                schema.Columns.Add(colClassifDR)

                Dim colProcessoTransferido As TableSchema.TableColumn
                colProcessoTransferido = New TableSchema.TableColumn(schema)
                colProcessoTransferido.ColumnName = "ProcessoTransferido"
                ' ProcessoTransferido is 255-character text rather than a Boolean. A yes/no answer
                ' stored here is just a string and has to be compared as one, so "Sim", "sim" and
                ' "S" are different values.
                colProcessoTransferido.DataType = DbType.AnsiString
                colProcessoTransferido.MaxLength = 255
                colProcessoTransferido.AutoIncrement = False
                colProcessoTransferido.IsNullable = True
                colProcessoTransferido.IsPrimaryKey = False
                colProcessoTransferido.IsForeignKey = False
                colProcessoTransferido.IsReadOnly = False
                schema.Columns.Add(colProcessoTransferido)

                Dim colExoneracaoDR As TableSchema.TableColumn
                colExoneracaoDR = New TableSchema.TableColumn(schema)
                colExoneracaoDR.ColumnName = "ExoneracaoDR"
                ' ExoneracaoDR is 255-character text, while Exoneracao below is a DateTime. They
                ' are separate columns, so a text entry here gives Exoneracao no date, and a date
                ' there adds no text here.
                colExoneracaoDR.DataType = DbType.AnsiString
                colExoneracaoDR.MaxLength = 255
                colExoneracaoDR.AutoIncrement = False
                colExoneracaoDR.IsNullable = True
                colExoneracaoDR.IsPrimaryKey = False
                colExoneracaoDR.IsForeignKey = False
                colExoneracaoDR.IsReadOnly = False
                schema.Columns.Add(colExoneracaoDR)

                Dim colExoneracao As TableSchema.TableColumn
                colExoneracao = New TableSchema.TableColumn(schema)
                colExoneracao.ColumnName = "Exoneracao"
                colExoneracao.DataType = DbType.DateTime
                colExoneracao.MaxLength = 0
                colExoneracao.AutoIncrement = False
                colExoneracao.IsNullable = True
                colExoneracao.IsPrimaryKey = False
                colExoneracao.IsForeignKey = False
                colExoneracao.IsReadOnly = False
                schema.Columns.Add(colExoneracao)

                Dim colAposentacaoDR As TableSchema.TableColumn
                colAposentacaoDR = New TableSchema.TableColumn(schema)
                colAposentacaoDR.ColumnName = "AposentacaoDR"
                ' AposentacaoDR is text, and AposentacaoData, next, is a DateTime. As with
                ' ExoneracaoDR and Exoneracao, each has to be written separately.
                colAposentacaoDR.DataType = DbType.AnsiString
                colAposentacaoDR.MaxLength = 255
                colAposentacaoDR.AutoIncrement = False
                colAposentacaoDR.IsNullable = True
                colAposentacaoDR.IsPrimaryKey = False
                colAposentacaoDR.IsForeignKey = False
                colAposentacaoDR.IsReadOnly = False
                schema.Columns.Add(colAposentacaoDR)

                Dim colAposentacaoData As TableSchema.TableColumn
                colAposentacaoData = New TableSchema.TableColumn(schema)
                colAposentacaoData.ColumnName = "AposentacaoData"
                colAposentacaoData.DataType = DbType.DateTime
                colAposentacaoData.MaxLength = 0
                colAposentacaoData.AutoIncrement = False
                colAposentacaoData.IsNullable = True
                colAposentacaoData.IsPrimaryKey = False
                colAposentacaoData.IsForeignKey = False
                colAposentacaoData.IsReadOnly = False
                schema.Columns.Add(colAposentacaoData)

                Dim colLimiteIdade As TableSchema.TableColumn
                colLimiteIdade = New TableSchema.TableColumn(schema)
                colLimiteIdade.ColumnName = "LimiteIdade"
                ' LimiteIdade is a nullable DateTime. Nothing in this definition computes it from
                ' DATA_NAS, so it holds only what calling code stores there and can disagree with
                ' any value derived from DATA_NAS.
                colLimiteIdade.DataType = DbType.DateTime
                colLimiteIdade.MaxLength = 0
                colLimiteIdade.AutoIncrement = False
                colLimiteIdade.IsNullable = True
                colLimiteIdade.IsPrimaryKey = False
                colLimiteIdade.IsForeignKey = False
                colLimiteIdade.IsReadOnly = False
                schema.Columns.Add(colLimiteIdade)

                ' Falecimento, like AposentacaoData, LimiteIdade and Exoneracao above, is a
                ' nullable DateTime. An empty value reads back as null, not as a default date.
                Dim colFalecimento As TableSchema.TableColumn
                colFalecimento = New TableSchema.TableColumn(schema)
                colFalecimento.ColumnName = "Falecimento"
                colFalecimento.DataType = DbType.DateTime
                colFalecimento.MaxLength = 0
                colFalecimento.AutoIncrement = False
                colFalecimento.IsNullable = True
                colFalecimento.IsPrimaryKey = False
                colFalecimento.IsForeignKey = False
                colFalecimento.IsReadOnly = False
                schema.Columns.Add(colFalecimento)

                Dim colSegurancaSocial As TableSchema.TableColumn
                colSegurancaSocial = New TableSchema.TableColumn(schema)
                colSegurancaSocial.ColumnName = "SegurancaSocial"
                ' SegurancaSocial is 50-character non-Unicode text. An identifier stored here
                ' keeps leading zeros and letters, unlike the Double identifier columns such as
                ' NUMERO_BI.
                colSegurancaSocial.DataType = DbType.AnsiString
                colSegurancaSocial.MaxLength = 50
                colSegurancaSocial.AutoIncrement = False
                colSegurancaSocial.IsNullable = True
                colSegurancaSocial.IsPrimaryKey = False
                colSegurancaSocial.IsForeignKey = False
                colSegurancaSocial.IsReadOnly = False
                schema.Columns.Add(colSegurancaSocial)

                Dim colTipoContrato As TableSchema.TableColumn
                colTipoContrato = New TableSchema.TableColumn(schema)
                colTipoContrato.ColumnName = "TipoContrato"
                colTipoContrato.DataType = DbType.AnsiString
                colTipoContrato.MaxLength = 50
                colTipoContrato.AutoIncrement = False
                colTipoContrato.IsNullable = True
                colTipoContrato.IsPrimaryKey = False
                colTipoContrato.IsForeignKey = False
                colTipoContrato.IsReadOnly = False
                schema.Columns.Add(colTipoContrato)

                Dim colIDGrauAcademico As TableSchema.TableColumn
                colIDGrauAcademico = New TableSchema.TableColumn(schema)
                colIDGrauAcademico.ColumnName = "IDGrauAcademico"
                colIDGrauAcademico.DataType = DbType.Int32
                colIDGrauAcademico.MaxLength = 0
                colIDGrauAcademico.AutoIncrement = False
                colIDGrauAcademico.IsNullable = True
                colIDGrauAcademico.IsPrimaryKey = False
                colIDGrauAcademico.IsForeignKey = False
                colIDGrauAcademico.IsReadOnly = False
                schema.Columns.Add(colIDGrauAcademico)

                Dim colVinculo As TableSchema.TableColumn
                colVinculo = New TableSchema.TableColumn(schema)
                ' Vinculo is Int32 and separate from the two-character text column VINC. It is
                ' nullable, so a row may carry a value in either column, both or neither.
                colVinculo.ColumnName = "Vinculo"
                colVinculo.DataType = DbType.Int32
                colVinculo.MaxLength = 0
                colVinculo.AutoIncrement = False
                colVinculo.IsNullable = True
                colVinculo.IsPrimaryKey = False
                colVinculo.IsForeignKey = False
                colVinculo.IsReadOnly = False
                schema.Columns.Add(colVinculo)

                Dim colDeleted As TableSchema.TableColumn
                colDeleted = New TableSchema.TableColumn(schema)
                colDeleted.ColumnName = "Deleted"
                ' Deleted is one of the column names SubSonic reserves for logical deletion. Keep
                ' this exact name and the Boolean type if that behaviour is relied on. It is
                ' nullable, so a row can hold True, False or no value, and code that filters on it
                ' has to decide how null counts.
                colDeleted.DataType = DbType.Boolean
                colDeleted.MaxLength = 0
                colDeleted.AutoIncrement = False
                colDeleted.IsNullable = True
                colDeleted.IsPrimaryKey = False
                colDeleted.IsForeignKey = False
                colDeleted.IsReadOnly = False
                schema.Columns.Add(colDeleted)

                Dim colDataEntradaEscola As TableSchema.TableColumn
                colDataEntradaEscola = New TableSchema.TableColumn(schema)
                colDataEntradaEscola.ColumnName = "DataEntradaEscola"
                ' DataEntradaEscola is a nullable DateTime, independent of Escola and
                ' PertenceEscola. Setting the date does not set either of them, and either of them
                ' can be set with this date left null.
                colDataEntradaEscola.DataType = DbType.DateTime
                colDataEntradaEscola.MaxLength = 0
                colDataEntradaEscola.AutoIncrement = False
                colDataEntradaEscola.IsNullable = True
                colDataEntradaEscola.IsPrimaryKey = False
                colDataEntradaEscola.IsForeignKey = False
                colDataEntradaEscola.IsReadOnly = False
                schema.Columns.Add(colDataEntradaEscola)

                Dim colNacionalidade As TableSchema.TableColumn
                colNacionalidade = New TableSchema.TableColumn(schema)
                colNacionalidade.ColumnName = "Nacionalidade"
                ' Nacionalidade, Distrito, Concelho and Freguesia are Int32 codes rather than
                ' text. This definition declares no relation for them, so nothing here checks that
                ' they exist elsewhere or belong together.
                colNacionalidade.DataType = DbType.Int32
                colNacionalidade.MaxLength = 0
                colNacionalidade.AutoIncrement = False
                colNacionalidade.IsNullable = True
                colNacionalidade.IsPrimaryKey = False
                colNacionalidade.IsForeignKey = False
                colNacionalidade.IsReadOnly = False
                schema.Columns.Add(colNacionalidade)

                Dim colDistrito As TableSchema.TableColumn
                colDistrito = New TableSchema.TableColumn(schema)
                colDistrito.ColumnName = "Distrito"
                ' Distrito, Concelho and Freguesia are each nullable on their own. A row can
                ' therefore hold a Freguesia with no Distrito, or a Distrito alone. Code that
                ' reads them as a set has to handle any combination of nulls.
                colDistrito.DataType = DbType.Int32
                colDistrito.MaxLength = 0
                colDistrito.AutoIncrement = False
                colDistrito.IsNullable = True
                colDistrito.IsPrimaryKey = False
                colDistrito.IsForeignKey = False
                colDistrito.IsReadOnly = False
                schema.Columns.Add(colDistrito)

                Dim colConcelho As TableSchema.TableColumn
                colConcelho = New TableSchema.TableColumn(schema)
                colConcelho.ColumnName = "Concelho"
                colConcelho.DataType = DbType.Int32
                colConcelho.MaxLength = 0
                colConcelho.AutoIncrement = False
                colConcelho.IsNullable = True
                colConcelho.IsPrimaryKey = False
                colConcelho.IsForeignKey = False
                colConcelho.IsReadOnly = False
                schema.Columns.Add(colConcelho)

                Dim colFreguesia As TableSchema.TableColumn
                colFreguesia = New TableSchema.TableColumn(schema)
                colFreguesia.ColumnName = "Freguesia"
                colFreguesia.DataType = DbType.Int32
                colFreguesia.MaxLength = 0
                colFreguesia.AutoIncrement = False
                colFreguesia.IsNullable = True
                colFreguesia.IsPrimaryKey = False
                colFreguesia.IsForeignKey = False
                colFreguesia.IsReadOnly = False
                schema.Columns.Add(colFreguesia)

                Dim colProvimento As TableSchema.TableColumn
                colProvimento = New TableSchema.TableColumn(schema)
                colProvimento.ColumnName = "Provimento"
                ' Provimento is a nullable Int32 code, so a null Provimento is a different stored
                ' state from 0. A filter on Provimento = 0 does not return rows where it is null.
                colProvimento.DataType = DbType.Int32
                colProvimento.MaxLength = 0
                colProvimento.AutoIncrement = False
                colProvimento.IsNullable = True
                colProvimento.IsPrimaryKey = False
                colProvimento.IsForeignKey = False
                colProvimento.IsReadOnly = False
                schema.Columns.Add(colProvimento)

                Dim colEscola As TableSchema.TableColumn
                colEscola = New TableSchema.TableColumn(schema)
                colEscola.ColumnName = "Escola"
                ' Escola and IDEscolaSituacao, further down, are two separate Int32 columns. A row
                ' can hold a different value in each, and nothing here relates one to the other.
                colEscola.DataType = DbType.Int32
                colEscola.MaxLength = 0
                colEscola.AutoIncrement = False
                colEscola.IsNullable = True
                colEscola.IsPrimaryKey = False
                colEscola.IsForeignKey = False
                colEscola.IsReadOnly = False
                schema.Columns.Add(colEscola)

                Dim colSituacao As TableSchema.TableColumn
                colSituacao = New TableSchema.TableColumn(schema)
                colSituacao.ColumnName = "Situacao"
                colSituacao.DataType = DbType.Int32
                colSituacao.MaxLength = 0
                colSituacao.AutoIncrement = False
                colSituacao.IsNullable = True
                colSituacao.IsPrimaryKey = False
                colSituacao.IsForeignKey = False
                colSituacao.IsReadOnly = False
                schema.Columns.Add(colSituacao)

                Dim colDescricaoSituacao As TableSchema.TableColumn
                colDescricaoSituacao = New TableSchema.TableColumn(schema)
                colDescricaoSituacao.ColumnName = "DescricaoSituacao"
                colDescricaoSituacao.DataType = DbType.AnsiString
                colDescricaoSituacao.MaxLength = 255
                colDescricaoSituacao.AutoIncrement = False
                colDescricaoSituacao.IsNullable = True
                colDescricaoSituacao.IsPrimaryKey = False
                colDescricaoSituacao.IsForeignKey = False
                colDescricaoSituacao.IsReadOnly = False
                schema.Columns.Add(colDescricaoSituacao)

                Dim colSubstituicaoTemporaria As TableSchema.TableColumn
                colSubstituicaoTemporaria = New TableSchema.TableColumn(schema)
                colSubstituicaoTemporaria.ColumnName = "SubstituicaoTemporaria"
                ' SubstituicaoTemporaria is a nullable Boolean. A SQL filter on
                ' SubstituicaoTemporaria = 0 does not return rows where it is null, because a
                ' comparison with null is not true. Selecting every row that is not True therefore
                ' also needs an IS NULL test.
                colSubstituicaoTemporaria.DataType = DbType.Boolean
                colSubstituicaoTemporaria.MaxLength = 0
                colSubstituicaoTemporaria.AutoIncrement = False
                colSubstituicaoTemporaria.IsNullable = True
                colSubstituicaoTemporaria.IsPrimaryKey = False
                colSubstituicaoTemporaria.IsForeignKey = False
                colSubstituicaoTemporaria.IsReadOnly = False
                schema.Columns.Add(colSubstituicaoTemporaria)

                Dim colAcumulacao As TableSchema.TableColumn
                colAcumulacao = New TableSchema.TableColumn(schema)
                colAcumulacao.ColumnName = "Acumulacao"
                ' Acumulacao is 255-character text, and TipoAcumulacao further down is an Int32
                ' code. Nothing here keeps one consistent with the other.
                colAcumulacao.DataType = DbType.AnsiString
                colAcumulacao.MaxLength = 255
                colAcumulacao.AutoIncrement = False
                colAcumulacao.IsNullable = True
                colAcumulacao.IsPrimaryKey = False
                colAcumulacao.IsForeignKey = False
                colAcumulacao.IsReadOnly = False
                schema.Columns.Add(colAcumulacao)

                Dim colApoioEducativo As TableSchema.TableColumn
                colApoioEducativo = New TableSchema.TableColumn(schema)
                colApoioEducativo.ColumnName = "ApoioEducativo"
                colApoioEducativo.DataType = DbType.Boolean
                colApoioEducativo.MaxLength = 0
                colApoioEducativo.AutoIncrement = False
                colApoioEducativo.IsNullable = True
                colApoioEducativo.IsPrimaryKey = False
                colApoioEducativo.IsForeignKey = False
                colApoioEducativo.IsReadOnly = False
                schema.Columns.Add(colApoioEducativo)

                ' HorasLectivas and HorasNLectivas are Int32. A value such as 22.5 cannot be
                ' stored here without losing the half hour, unlike the Double columns NHS and
                ' HCOMPLETO.
                Dim colHorasLectivas As TableSchema.TableColumn
                colHorasLectivas = New TableSchema.TableColumn(schema)
                colHorasLectivas.ColumnName = "HorasLectivas"
                colHorasLectivas.DataType = DbType.Int32
                colHorasLectivas.MaxLength = 0
                colHorasLectivas.AutoIncrement = False
                colHorasLectivas.IsNullable = True
                colHorasLectivas.IsPrimaryKey = False
                colHorasLectivas.IsForeignKey = False
                colHorasLectivas.IsReadOnly = False
                schema.Columns.Add(colHorasLectivas)

                Dim colHorasNLectivas As TableSchema.TableColumn
                colHorasNLectivas = New TableSchema.TableColumn(schema)
                colHorasNLectivas.ColumnName = "HorasNLectivas"
                ' HorasNLectivas is a separate Int32. Adding it to HorasLectivas in Integer
                ' arithmetic is exact, but each may be null, so a sum must decide how a missing
                ' value counts before adding.
                colHorasNLectivas.DataType = DbType.Int32
                colHorasNLectivas.MaxLength = 0
                colHorasNLectivas.AutoIncrement = False
                colHorasNLectivas.IsNullable = True
                colHorasNLectivas.IsPrimaryKey = False
                colHorasNLectivas.IsForeignKey = False
                colHorasNLectivas.IsReadOnly = False
                schema.Columns.Add(colHorasNLectivas)

                Dim colIDEscolaSituacao As TableSchema.TableColumn
                colIDEscolaSituacao = New TableSchema.TableColumn(schema)
                colIDEscolaSituacao.ColumnName = "IDEscolaSituacao"
                colIDEscolaSituacao.DataType = DbType.Int32
                colIDEscolaSituacao.MaxLength = 0
                colIDEscolaSituacao.AutoIncrement = False
                colIDEscolaSituacao.IsNullable = True
                colIDEscolaSituacao.IsPrimaryKey = False
                colIDEscolaSituacao.IsForeignKey = False
                colIDEscolaSituacao.IsReadOnly = False
                schema.Columns.Add(colIDEscolaSituacao)

                ' DescontaSS is a nullable Boolean declared separately from TaxaSS. Nothing here
                ' makes a rate depend on the flag being True, or clears it when the flag is False.
                Dim colDescontaSS As TableSchema.TableColumn
                colDescontaSS = New TableSchema.TableColumn(schema)
                colDescontaSS.ColumnName = "DescontaSS"
                colDescontaSS.DataType = DbType.Boolean
                colDescontaSS.MaxLength = 0
                colDescontaSS.AutoIncrement = False
                colDescontaSS.IsNullable = True
                colDescontaSS.IsPrimaryKey = False
                colDescontaSS.IsForeignKey = False
                colDescontaSS.IsReadOnly = False
                schema.Columns.Add(colDescontaSS)

                Dim colTaxaSS As TableSchema.TableColumn
                colTaxaSS = New TableSchema.TableColumn(schema)
                colTaxaSS.ColumnName = "TaxaSS"
                ' TaxaSS is Int32, so it holds whole numbers only. A rate such as 11.5 cannot be
                ' stored here without losing the fraction, whereas TAXAIRS and
                ' TaxaSSFuncinarioDescCGA are Double and keep it.
                colTaxaSS.DataType = DbType.Int32
                colTaxaSS.MaxLength = 0
                colTaxaSS.AutoIncrement = False
                colTaxaSS.IsNullable = True
                colTaxaSS.IsPrimaryKey = False
                colTaxaSS.IsForeignKey = False
                colTaxaSS.IsReadOnly = False
                schema.Columns.Add(colTaxaSS)

                Dim colBIVitalicio As TableSchema.TableColumn
                colBIVitalicio = New TableSchema.TableColumn(schema)
                colBIVitalicio.ColumnName = "BIVitalicio"
                ' BIVitalicio is a nullable Boolean, independent of DATA_VAL and DATA_VAL1.
                ' Nothing here clears DATA_VAL when BIVitalicio is True or requires it when
                ' BIVitalicio is False.
                colBIVitalicio.DataType = DbType.Boolean
                colBIVitalicio.MaxLength = 0
                colBIVitalicio.AutoIncrement = False
                colBIVitalicio.IsNullable = True
                colBIVitalicio.IsPrimaryKey = False
                colBIVitalicio.IsForeignKey = False
                colBIVitalicio.IsReadOnly = False
                schema.Columns.Add(colBIVitalicio)

                Dim colTipoCarreira As TableSchema.TableColumn
                colTipoCarreira = New TableSchema.TableColumn(schema)
                colTipoCarreira.ColumnName = "TipoCarreira"
                colTipoCarreira.DataType = DbType.Int32
                colTipoCarreira.MaxLength = 0
                colTipoCarreira.AutoIncrement = False
                colTipoCarreira.IsNullable = True
                colTipoCarreira.IsPrimaryKey = False
                colTipoCarreira.IsForeignKey = False
                colTipoCarreira.IsReadOnly = False
                schema.Columns.Add(colTipoCarreira)

                Dim colAbonadoNestaEscola As TableSchema.TableColumn
                colAbonadoNestaEscola = New TableSchema.TableColumn(schema)
                colAbonadoNestaEscola.ColumnName = "AbonadoNestaEscola"
                ' AbonadoNestaEscola is a nullable Boolean declared apart from ABONOS (Double) and
                ' from Escola (Int32). Setting it changes neither.
                colAbonadoNestaEscola.DataType = DbType.Boolean
                colAbonadoNestaEscola.MaxLength = 0
                colAbonadoNestaEscola.AutoIncrement = False
                colAbonadoNestaEscola.IsNullable = True
                colAbonadoNestaEscola.IsPrimaryKey = False
                colAbonadoNestaEscola.IsForeignKey = False
                colAbonadoNestaEscola.IsReadOnly = False
                schema.Columns.Add(colAbonadoNestaEscola)

                Dim colTipoVencEscaloes As TableSchema.TableColumn
                colTipoVencEscaloes = New TableSchema.TableColumn(schema)
                colTipoVencEscaloes.ColumnName = "TipoVencEscaloes"
                colTipoVencEscaloes.DataType = DbType.Int32
                colTipoVencEscaloes.MaxLength = 0
                colTipoVencEscaloes.AutoIncrement = False
                colTipoVencEscaloes.IsNullable = True
                colTipoVencEscaloes.IsPrimaryKey = False
                colTipoVencEscaloes.IsForeignKey = False
                colTipoVencEscaloes.IsReadOnly = False
                schema.Columns.Add(colTipoVencEscaloes)

                ' NumArquivo is 50-character non-Unicode text, separate from the Int32 ID_Arquivo
                ' and the 10-character ARQUIVO. Writing one leaves the others unchanged.
                Dim colNumArquivo As TableSchema.TableColumn
                colNumArquivo = New TableSchema.TableColumn(schema)
                colNumArquivo.ColumnName = "NumArquivo"
                colNumArquivo.DataType = DbType.AnsiString
                colNumArquivo.MaxLength = 50
                colNumArquivo.AutoIncrement = False
                colNumArquivo.IsNullable = True
                colNumArquivo.IsPrimaryKey = False
                colNumArquivo.IsForeignKey = False
                colNumArquivo.IsReadOnly = False
                schema.Columns.Add(colNumArquivo)

                Dim colCentroCustos As TableSchema.TableColumn
                colCentroCustos = New TableSchema.TableColumn(schema)
                colCentroCustos.ColumnName = "CentroCustos"
                ' CentroCustos is Int32, so a code entered with leading zeros, such as 0042, is
                ' stored and read back as 42. Any fixed-width display has to pad it again.
                colCentroCustos.DataType = DbType.Int32
                colCentroCustos.MaxLength = 0
                colCentroCustos.AutoIncrement = False
                colCentroCustos.IsNullable = True
                colCentroCustos.IsPrimaryKey = False
                colCentroCustos.IsForeignKey = False
                colCentroCustos.IsReadOnly = False
                schema.Columns.Add(colCentroCustos)

                Dim colInicioVinculo As TableSchema.TableColumn
                colInicioVinculo = New TableSchema.TableColumn(schema)
                colInicioVinculo.ColumnName = "InicioVinculo"
                ' InicioVinculo and TermoVinculo are independent nullable DateTime columns.
                ' Nothing in this definition requires the start to come before the end, or
                ' requires either to be present.
                colInicioVinculo.DataType = DbType.DateTime
                colInicioVinculo.MaxLength = 0
                colInicioVinculo.AutoIncrement = False
                colInicioVinculo.IsNullable = True
                colInicioVinculo.IsPrimaryKey = False
                colInicioVinculo.IsForeignKey = False
                colInicioVinculo.IsReadOnly = False
                schema.Columns.Add(colInicioVinculo)

                Dim colTermoVinculo As TableSchema.TableColumn
                colTermoVinculo = New TableSchema.TableColumn(schema)
                colTermoVinculo.ColumnName = "TermoVinculo"
                colTermoVinculo.DataType = DbType.DateTime
                colTermoVinculo.MaxLength = 0
                colTermoVinculo.AutoIncrement = False
                colTermoVinculo.IsNullable = True
                colTermoVinculo.IsPrimaryKey = False
                colTermoVinculo.IsForeignKey = False
                colTermoVinculo.IsReadOnly = False
                schema.Columns.Add(colTermoVinculo)

                Dim colTipoIdentificacao As TableSchema.TableColumn
                colTipoIdentificacao = New TableSchema.TableColumn(schema)
                colTipoIdentificacao.ColumnName = "TipoIdentificacao"
                ' TipoIdentificacao (Int32) and DescrIdentificacao (50-character text) are
                ' separate columns. Storing a description does not set the numeric type, and
                ' storing the type does not fill in a description.
                colTipoIdentificacao.DataType = DbType.Int32
                colTipoIdentificacao.MaxLength = 0
                colTipoIdentificacao.AutoIncrement = False
                colTipoIdentificacao.IsNullable = True
                colTipoIdentificacao.IsPrimaryKey = False
                colTipoIdentificacao.IsForeignKey = False
                colTipoIdentificacao.IsReadOnly = False
                schema.Columns.Add(colTipoIdentificacao)

                Dim colDescrIdentificacao As TableSchema.TableColumn
                colDescrIdentificacao = New TableSchema.TableColumn(schema)
                colDescrIdentificacao.ColumnName = "DescrIdentificacao"
                colDescrIdentificacao.DataType = DbType.AnsiString
                colDescrIdentificacao.MaxLength = 50
                colDescrIdentificacao.AutoIncrement = False
                colDescrIdentificacao.IsNullable = True
                colDescrIdentificacao.IsPrimaryKey = False
                colDescrIdentificacao.IsForeignKey = False
                colDescrIdentificacao.IsReadOnly = False
                schema.Columns.Add(colDescrIdentificacao)

                ' TipoPSocial, TipoIdentificacao, TipoCarreira and the other Tipo columns declared
                ' as Int32 hold whole-number codes. TipoContrato, TipoCCT and TipoRendimentoIRS
                ' are text instead, so the Tipo prefix does not tell you the type.
                Dim colTipoPSocial As TableSchema.TableColumn
                colTipoPSocial = New TableSchema.TableColumn(schema)
                colTipoPSocial.ColumnName = "TipoPSocial"
                colTipoPSocial.DataType = DbType.Int32
                colTipoPSocial.MaxLength = 0
                colTipoPSocial.AutoIncrement = False
                colTipoPSocial.IsNullable = True
                colTipoPSocial.IsPrimaryKey = False
                colTipoPSocial.IsForeignKey = False
                colTipoPSocial.IsReadOnly = False
                schema.Columns.Add(colTipoPSocial)

                Dim colCaixaReligiosa As TableSchema.TableColumn
                colCaixaReligiosa = New TableSchema.TableColumn(schema)
                colCaixaReligiosa.ColumnName = "CaixaReligiosa"
                ' CaixaReligiosa is 50-character text rather than a number. It stands apart from
                ' CAIXA_ME and CAIXA_MF, which are Doubles, and holds whatever string the calling
                ' code writes.
                colCaixaReligiosa.DataType = DbType.AnsiString
                colCaixaReligiosa.MaxLength = 50
                colCaixaReligiosa.AutoIncrement = False
                colCaixaReligiosa.IsNullable = True
                colCaixaReligiosa.IsPrimaryKey = False
                colCaixaReligiosa.IsForeignKey = False
                colCaixaReligiosa.IsReadOnly = False
                schema.Columns.Add(colCaixaReligiosa)

                Dim colHabilitDocencia As TableSchema.TableColumn
                colHabilitDocencia = New TableSchema.TableColumn(schema)
                colHabilitDocencia.ColumnName = "HabilitDocencia"
                colHabilitDocencia.DataType = DbType.Int32
                colHabilitDocencia.MaxLength = 0
                colHabilitDocencia.AutoIncrement = False
                colHabilitDocencia.IsNullable = True
                colHabilitDocencia.IsPrimaryKey = False
                colHabilitDocencia.IsForeignKey = False
                colHabilitDocencia.IsReadOnly = False
                schema.Columns.Add(colHabilitDocencia)

                Dim colTipoAcumulacao As TableSchema.TableColumn
                colTipoAcumulacao = New TableSchema.TableColumn(schema)
                colTipoAcumulacao.ColumnName = "TipoAcumulacao"
                colTipoAcumulacao.DataType = DbType.Int32
                colTipoAcumulacao.MaxLength = 0
                colTipoAcumulacao.AutoIncrement = False
                colTipoAcumulacao.IsNullable = True
                colTipoAcumulacao.IsPrimaryKey = False
                colTipoAcumulacao.IsForeignKey = False
                colTipoAcumulacao.IsReadOnly = False
                schema.Columns.Add(colTipoAcumulacao)

                ' TipoContratoME is Int32 while TipoContrato above is 50-character text. The two
                ' are separate columns with different types.
                Dim colTipoContratoME As TableSchema.TableColumn
                colTipoContratoME = New TableSchema.TableColumn(schema)
                colTipoContratoME.ColumnName = "TipoContratoME"
                colTipoContratoME.DataType = DbType.Int32
                colTipoContratoME.MaxLength = 0
                colTipoContratoME.AutoIncrement = False
                colTipoContratoME.IsNullable = True
                colTipoContratoME.IsPrimaryKey = False
                colTipoContratoME.IsForeignKey = False
                colTipoContratoME.IsReadOnly = False
                schema.Columns.Add(colTipoContratoME)

                ' ExportarME and ExportarMEVencimento are separate nullable Booleans. Nothing here
                ' makes one depend on the other.
                Dim colExportarME As TableSchema.TableColumn
                colExportarME = New TableSchema.TableColumn(schema)
                colExportarME.ColumnName = "ExportarME"
                colExportarME.DataType = DbType.Boolean
                colExportarME.MaxLength = 0
                colExportarME.AutoIncrement = False
                colExportarME.IsNullable = True
                colExportarME.IsPrimaryKey = False
                colExportarME.IsForeignKey = False
                colExportarME.IsReadOnly = False
                schema.Columns.Add(colExportarME)

                Dim colExportarMEVencimento As TableSchema.TableColumn
                colExportarMEVencimento = New TableSchema.TableColumn(schema)
                colExportarMEVencimento.ColumnName = "ExportarMEVencimento"
                colExportarMEVencimento.DataType = DbType.Boolean
                colExportarMEVencimento.MaxLength = 0
                colExportarMEVencimento.AutoIncrement = False
                colExportarMEVencimento.IsNullable = True
                colExportarMEVencimento.IsPrimaryKey = False
                colExportarMEVencimento.IsForeignKey = False
                colExportarMEVencimento.IsReadOnly = False
                schema.Columns.Add(colExportarMEVencimento)

                Dim colAfectoCantina As TableSchema.TableColumn
                colAfectoCantina = New TableSchema.TableColumn(schema)
                colAfectoCantina.ColumnName = "AfectoCantina"
                ' AfectoCantina is a nullable Boolean. A SQL filter such as AfectoCantina <> 1
                ' leaves out rows where it is null, so a selection of rows that are not True must
                ' also test IS NULL.
                colAfectoCantina.DataType = DbType.Boolean
                colAfectoCantina.MaxLength = 0
                colAfectoCantina.AutoIncrement = False
                colAfectoCantina.IsNullable = True
                colAfectoCantina.IsPrimaryKey = False
                colAfectoCantina.IsForeignKey = False
                colAfectoCantina.IsReadOnly = False
                schema.Columns.Add(colAfectoCantina)

                Dim colInscritoCGA15Dez As TableSchema.TableColumn
                colInscritoCGA15Dez = New TableSchema.TableColumn(schema)
                colInscritoCGA15Dez.ColumnName = "InscritoCGA15Dez"
                ' InscritoCGA15Dez is a nullable Boolean with no link to NUMERO_CGA. A row can
                ' carry a NUMERO_CGA without this flag set, or the flag without a number.
                colInscritoCGA15Dez.DataType = DbType.Boolean
                colInscritoCGA15Dez.MaxLength = 0
                colInscritoCGA15Dez.AutoIncrement = False
                colInscritoCGA15Dez.IsNullable = True
                colInscritoCGA15Dez.IsPrimaryKey = False
                colInscritoCGA15Dez.IsForeignKey = False
                colInscritoCGA15Dez.IsReadOnly = False
                schema.Columns.Add(colInscritoCGA15Dez)

                Dim colRecebeSFNPorDuodecimos As TableSchema.TableColumn
                colRecebeSFNPorDuodecimos = New TableSchema.TableColumn(schema)
                colRecebeSFNPorDuodecimos.ColumnName = "RecebeSFNPorDuodecimos"
                ' RecebeSFNPorDuodecimos is Int32, not Boolean, so the column can hold any whole
                ' number, not just two states. Code that reads it as a flag has to decide how
                ' values other than 0 and 1, and null, are treated.
                colRecebeSFNPorDuodecimos.DataType = DbType.Int32
                colRecebeSFNPorDuodecimos.MaxLength = 0
                colRecebeSFNPorDuodecimos.AutoIncrement = False
                colRecebeSFNPorDuodecimos.IsNullable = True
                colRecebeSFNPorDuodecimos.IsPrimaryKey = False
                colRecebeSFNPorDuodecimos.IsForeignKey = False
                colRecebeSFNPorDuodecimos.IsReadOnly = False
                schema.Columns.Add(colRecebeSFNPorDuodecimos)

                Dim colIRSSPelosDescontosCGA As TableSchema.TableColumn
                colIRSSPelosDescontosCGA = New TableSchema.TableColumn(schema)
                colIRSSPelosDescontosCGA.ColumnName = "IRSSPelosDescontosCGA"
                ' IRSSPelosDescontosCGA is a nullable Boolean declared apart from TAXAIRS and
                ' NUMERO_CGA. Setting it changes neither of those columns.
                colIRSSPelosDescontosCGA.DataType = DbType.Boolean
                colIRSSPelosDescontosCGA.MaxLength = 0
                colIRSSPelosDescontosCGA.AutoIncrement = False
                colIRSSPelosDescontosCGA.IsNullable = True
                colIRSSPelosDescontosCGA.IsPrimaryKey = False
                colIRSSPelosDescontosCGA.IsForeignKey = False
                colIRSSPelosDescontosCGA.IsReadOnly = False
                schema.Columns.Add(colIRSSPelosDescontosCGA)

                ' IBAN is non-Unicode text of up to 50 characters. An IBAN runs to at most 34
                ' characters, so 50 also fits one written in groups of four with spaces: 34 + 8
                ' spaces = 42.
                Dim colIBAN As TableSchema.TableColumn
                colIBAN = New TableSchema.TableColumn(schema)
                colIBAN.ColumnName = "IBAN"
                colIBAN.DataType = DbType.AnsiString
                colIBAN.MaxLength = 50
                colIBAN.AutoIncrement = False
                colIBAN.IsNullable = True
                colIBAN.IsPrimaryKey = False
                colIBAN.IsForeignKey = False
                colIBAN.IsReadOnly = False
                schema.Columns.Add(colIBAN)

                ' SWIFT_BIC allows 50 non-Unicode characters. A BIC is 8 or 11 characters, so the
                ' column also fits one written with spaces.
                Dim colSWIFT_BIC As TableSchema.TableColumn
                colSWIFT_BIC = New TableSchema.TableColumn(schema)
                colSWIFT_BIC.ColumnName = "SWIFT_BIC"
                colSWIFT_BIC.DataType = DbType.AnsiString
                colSWIFT_BIC.MaxLength = 50
                colSWIFT_BIC.AutoIncrement = False
                colSWIFT_BIC.IsNullable = True
                colSWIFT_BIC.IsPrimaryKey = False
                colSWIFT_BIC.IsForeignKey = False
                colSWIFT_BIC.IsReadOnly = False
                schema.Columns.Add(colSWIFT_BIC)

                Dim colTipoCCT As TableSchema.TableColumn
                colTipoCCT = New TableSchema.TableColumn(schema)
                colTipoCCT.ColumnName = "TipoCCT"
                colTipoCCT.DataType = DbType.AnsiString
                colTipoCCT.MaxLength = 50
                colTipoCCT.AutoIncrement = False
                colTipoCCT.IsNullable = True
                colTipoCCT.IsPrimaryKey = False
                colTipoCCT.IsForeignKey = False
                colTipoCCT.IsReadOnly = False
                schema.Columns.Add(colTipoCCT)

                ' DataEscalao is a nullable DateTime declared independently of ESCALAO and
                ' IDEscalaoGrupo. Setting one does not set the others.
                Dim colDataEscalao As TableSchema.TableColumn
                colDataEscalao = New TableSchema.TableColumn(schema)
                colDataEscalao.ColumnName = "DataEscalao"
                colDataEscalao.DataType = DbType.DateTime
                colDataEscalao.MaxLength = 0
                colDataEscalao.AutoIncrement = False
                colDataEscalao.IsNullable = True
                colDataEscalao.IsPrimaryKey = False
                colDataEscalao.IsForeignKey = False
                colDataEscalao.IsReadOnly = False
                schema.Columns.Add(colDataEscalao)

                ' NUMPROC is Int32, so it holds whole numbers from -2,147,483,648 to 2,147,483,647
                ' and keeps no leading zeros.
                Dim colNUMPROC As TableSchema.TableColumn
                colNUMPROC = New TableSchema.TableColumn(schema)
                colNUMPROC.ColumnName = "NUMPROC"
                colNUMPROC.DataType = DbType.Int32
                colNUMPROC.MaxLength = 0
                colNUMPROC.AutoIncrement = False
                colNUMPROC.IsNullable = True
                colNUMPROC.IsPrimaryKey = False
                colNUMPROC.IsForeignKey = False
                colNUMPROC.IsReadOnly = False
                schema.Columns.Add(colNUMPROC)

                Dim colFk_TabelaUtilizadores As TableSchema.TableColumn
                colFk_TabelaUtilizadores = New TableSchema.TableColumn(schema)
                colFk_TabelaUtilizadores.ColumnName = "Fk_TabelaUtilizadores"
                ' Despite its prefix, Fk_TabelaUtilizadores is declared with IsForeignKey = False,
                ' like FK_MotivoCessacaoFuncao below. This definition declares no relation for
                ' either.
                colFk_TabelaUtilizadores.DataType = DbType.Int32
                colFk_TabelaUtilizadores.MaxLength = 0
                colFk_TabelaUtilizadores.AutoIncrement = False
                colFk_TabelaUtilizadores.IsNullable = True
                colFk_TabelaUtilizadores.IsPrimaryKey = False
                colFk_TabelaUtilizadores.IsForeignKey = False
                colFk_TabelaUtilizadores.IsReadOnly = False
                schema.Columns.Add(colFk_TabelaUtilizadores)

                Dim colFK_MotivoCessacaoFuncao As TableSchema.TableColumn
                colFK_MotivoCessacaoFuncao = New TableSchema.TableColumn(schema)
                colFK_MotivoCessacaoFuncao.ColumnName = "FK_MotivoCessacaoFuncao"
                ' FK_MotivoCessacaoFuncao and DataCessacaoFuncao are separate nullable columns.
                ' Nothing here requires one to be set when the other is.
                colFK_MotivoCessacaoFuncao.DataType = DbType.Int32
                colFK_MotivoCessacaoFuncao.MaxLength = 0
                colFK_MotivoCessacaoFuncao.AutoIncrement = False
                colFK_MotivoCessacaoFuncao.IsNullable = True
                colFK_MotivoCessacaoFuncao.IsPrimaryKey = False
                colFK_MotivoCessacaoFuncao.IsForeignKey = False
                colFK_MotivoCessacaoFuncao.IsReadOnly = False
                schema.Columns.Add(colFK_MotivoCessacaoFuncao)

                Dim colDataCessacaoFuncao As TableSchema.TableColumn
                colDataCessacaoFuncao = New TableSchema.TableColumn(schema)
                colDataCessacaoFuncao.ColumnName = "DataCessacaoFuncao"
                ' DataCessacaoFuncao is a nullable DateTime. As with DATASAI, nothing here
                ' requires it to be later than DATAINIC or InicioVinculo, so the order of these
                ' dates is enforced only where calling code checks it.
                colDataCessacaoFuncao.DataType = DbType.DateTime
                colDataCessacaoFuncao.MaxLength = 0
                colDataCessacaoFuncao.AutoIncrement = False
                colDataCessacaoFuncao.IsNullable = True
                colDataCessacaoFuncao.IsPrimaryKey = False
                colDataCessacaoFuncao.IsForeignKey = False
                colDataCessacaoFuncao.IsReadOnly = False
                schema.Columns.Add(colDataCessacaoFuncao)

                ' CreatedOn, CreatedBy, ModifiedOn and ModifiedBy use the names SubSonic reserves
                ' for audit fields, which the library fills in on save. Renaming any of them here
                ' or in the table stops that. The By columns take at most 100 non-Unicode
                ' characters, so a longer user name does not fit.
                Dim colCreatedOn As TableSchema.TableColumn
                colCreatedOn = New TableSchema.TableColumn(schema)
                colCreatedOn.ColumnName = "CreatedOn"
                ' CreatedOn is nullable and not read-only. A row inserted by any route that does
                ' not fill it can leave it null, and code can also assign it directly, so readers
                ' must allow for a missing or overwritten value.
                colCreatedOn.DataType = DbType.DateTime
                colCreatedOn.MaxLength = 0
                colCreatedOn.AutoIncrement = False
                colCreatedOn.IsNullable = True
                colCreatedOn.IsPrimaryKey = False
                colCreatedOn.IsForeignKey = False
                colCreatedOn.IsReadOnly = False
                schema.Columns.Add(colCreatedOn)

                Dim colCreatedBy As TableSchema.TableColumn
                colCreatedBy = New TableSchema.TableColumn(schema)
                colCreatedBy.ColumnName = "CreatedBy"
                colCreatedBy.DataType = DbType.AnsiString
                ' At 100 characters, CreatedBy is twice the length of the many 50-character text
                ' columns here. It is non-Unicode, so a user name with characters outside the
                ' database's code page is not stored faithfully.
                colCreatedBy.MaxLength = 100
                colCreatedBy.AutoIncrement = False
                colCreatedBy.IsNullable = True
                colCreatedBy.IsPrimaryKey = False
                colCreatedBy.IsForeignKey = False
                colCreatedBy.IsReadOnly = False
                schema.Columns.Add(colCreatedBy)

                Dim colModifiedOn As TableSchema.TableColumn
                colModifiedOn = New TableSchema.TableColumn(schema)
                colModifiedOn.ColumnName = "ModifiedOn"
                ' ModifiedOn is declared just like CreatedOn, as a nullable DateTime that is not
                ' read-only. Nothing in this definition stops code from setting it to a value
                ' earlier than CreatedOn.
                colModifiedOn.DataType = DbType.DateTime
                colModifiedOn.MaxLength = 0
                colModifiedOn.AutoIncrement = False
                colModifiedOn.IsNullable = True
                colModifiedOn.IsPrimaryKey = False
                colModifiedOn.IsForeignKey = False
                colModifiedOn.IsReadOnly = False
                schema.Columns.Add(colModifiedOn)

                Dim colModifiedBy As TableSchema.TableColumn
                colModifiedBy = New TableSchema.TableColumn(schema)
                colModifiedBy.ColumnName = "ModifiedBy"
                colModifiedBy.DataType = DbType.AnsiString
                colModifiedBy.MaxLength = 100
                colModifiedBy.AutoIncrement = False
                colModifiedBy.IsNullable = True
                colModifiedBy.IsPrimaryKey = False
                colModifiedBy.IsForeignKey = False
                colModifiedBy.IsReadOnly = False
                schema.Columns.Add(colModifiedBy)

                ' DeletedOn and DeletedBy are declared like ordinary nullable columns. Nothing in
                ' this definition links them to the Deleted flag, so setting one does not set the
                ' others.
                Dim colDeletedOn As TableSchema.TableColumn
                colDeletedOn = New TableSchema.TableColumn(schema)
                colDeletedOn.ColumnName = "DeletedOn"
                colDeletedOn.DataType = DbType.DateTime
                colDeletedOn.MaxLength = 0
                colDeletedOn.AutoIncrement = False
                colDeletedOn.IsNullable = True
                colDeletedOn.IsPrimaryKey = False
                colDeletedOn.IsForeignKey = False
                colDeletedOn.IsReadOnly = False
                schema.Columns.Add(colDeletedOn)

                Dim colDeletedBy As TableSchema.TableColumn
                colDeletedBy = New TableSchema.TableColumn(schema)
                colDeletedBy.ColumnName = "DeletedBy"
                colDeletedBy.DataType = DbType.AnsiString
                colDeletedBy.MaxLength = 100
                colDeletedBy.AutoIncrement = False
                colDeletedBy.IsNullable = True
                colDeletedBy.IsPrimaryKey = False
                colDeletedBy.IsForeignKey = False
                colDeletedBy.IsReadOnly = False
                schema.Columns.Add(colDeletedBy)

                ' NaoDescontaEntidade is phrased as a negative. True is the "does not" case, and a
                ' null value is distinct from both True and False.
                Dim colNaoDescontaEntidade As TableSchema.TableColumn
                colNaoDescontaEntidade = New TableSchema.TableColumn(schema)
                colNaoDescontaEntidade.ColumnName = "NaoDescontaEntidade"
                colNaoDescontaEntidade.DataType = DbType.Boolean
                colNaoDescontaEntidade.MaxLength = 0
                colNaoDescontaEntidade.AutoIncrement = False
                colNaoDescontaEntidade.IsNullable = True
                colNaoDescontaEntidade.IsPrimaryKey = False
                colNaoDescontaEntidade.IsForeignKey = False
                colNaoDescontaEntidade.IsReadOnly = False
                schema.Columns.Add(colNaoDescontaEntidade)

                Dim colTaxaSSFuncinarioDescCGA As TableSchema.TableColumn
                colTaxaSSFuncinarioDescCGA = New TableSchema.TableColumn(schema)
                ' The spelling TaxaSSFuncinarioDescCGA is used exactly as written in generated
                ' statements, so it has to match the table character for character. Leave it as it
                ' stands unless the table column is renamed at the same time. The column is
                ' Double, so unlike TaxaSS it keeps fractional rates such as 11.5.
                colTaxaSSFuncinarioDescCGA.ColumnName = "TaxaSSFuncinarioDescCGA"
                colTaxaSSFuncinarioDescCGA.DataType = DbType.Double
                colTaxaSSFuncinarioDescCGA.MaxLength = 0
                colTaxaSSFuncinarioDescCGA.AutoIncrement = False
                colTaxaSSFuncinarioDescCGA.IsNullable = True
                colTaxaSSFuncinarioDescCGA.IsPrimaryKey = False
                colTaxaSSFuncinarioDescCGA.IsForeignKey = False
                colTaxaSSFuncinarioDescCGA.IsReadOnly = False
                schema.Columns.Add(colTaxaSSFuncinarioDescCGA)

                Dim colPercentagemDescAcidTrabalho As TableSchema.TableColumn
                colPercentagemDescAcidTrabalho = New TableSchema.TableColumn(schema)
                colPercentagemDescAcidTrabalho.ColumnName = "PercentagemDescAcidTrabalho"
                ' PercentagemDescAcidTrabalho is a Double, so a percentage such as 1.75 is kept.
                ' Nothing here bounds it, so values below 0 or above 100 are just as storable.
                colPercentagemDescAcidTrabalho.DataType = DbType.Double
                colPercentagemDescAcidTrabalho.MaxLength = 0
                colPercentagemDescAcidTrabalho.AutoIncrement = False
                colPercentagemDescAcidTrabalho.IsNullable = True
                colPercentagemDescAcidTrabalho.IsPrimaryKey = False
                colPercentagemDescAcidTrabalho.IsForeignKey = False
                colPercentagemDescAcidTrabalho.IsReadOnly = False
                schema.Columns.Add(colPercentagemDescAcidTrabalho)

                Dim colCodMEGrupoDocenciaMusica As TableSchema.TableColumn
                colCodMEGrupoDocenciaMusica = New TableSchema.TableColumn(schema)
                colCodMEGrupoDocenciaMusica.ColumnName = "CodMEGrupoDocenciaMusica"
                ' CodMEGrupoDocenciaMusica and CodMEGrupoDocenciaDanca are separate 50-character
                ' text columns, so their codes keep leading zeros and letters. Nothing here
                ' prevents both from holding values in the same row.
                colCodMEGrupoDocenciaMusica.DataType = DbType.AnsiString
                colCodMEGrupoDocenciaMusica.MaxLength = 50
                colCodMEGrupoDocenciaMusica.AutoIncrement = False
                colCodMEGrupoDocenciaMusica.IsNullable = True
                colCodMEGrupoDocenciaMusica.IsPrimaryKey = False
                colCodMEGrupoDocenciaMusica.IsForeignKey = False
                colCodMEGrupoDocenciaMusica.IsReadOnly = False
                schema.Columns.Add(colCodMEGrupoDocenciaMusica)

                Dim colCodMEGrupoDocenciaDanca As TableSchema.TableColumn
                colCodMEGrupoDocenciaDanca = New TableSchema.TableColumn(schema)
                colCodMEGrupoDocenciaDanca.ColumnName = "CodMEGrupoDocenciaDanca"
                colCodMEGrupoDocenciaDanca.DataType = DbType.AnsiString
                colCodMEGrupoDocenciaDanca.MaxLength = 50
                colCodMEGrupoDocenciaDanca.AutoIncrement = False
                colCodMEGrupoDocenciaDanca.IsNullable = True
                colCodMEGrupoDocenciaDanca.IsPrimaryKey = False
                colCodMEGrupoDocenciaDanca.IsForeignKey = False
                colCodMEGrupoDocenciaDanca.IsReadOnly = False
                schema.Columns.Add(colCodMEGrupoDocenciaDanca)

                ' CLPre, CL1Ciclo, CL2Ciclo, CL3Ciclo and CLSec are five independent Int32
                ' columns, so each holds whole numbers only and may be null on its own.
                Dim colCLPre As TableSchema.TableColumn
                colCLPre = New TableSchema.TableColumn(schema)
                colCLPre.ColumnName = "CLPre"
                colCLPre.DataType = DbType.Int32
                colCLPre.MaxLength = 0
                colCLPre.AutoIncrement = False
                colCLPre.IsNullable = True
                colCLPre.IsPrimaryKey = False
                colCLPre.IsForeignKey = False
                colCLPre.IsReadOnly = False
                schema.Columns.Add(colCLPre)

                Dim colCL1Ciclo As TableSchema.TableColumn
                colCL1Ciclo = New TableSchema.TableColumn(schema)
                colCL1Ciclo.ColumnName = "CL1Ciclo"
                colCL1Ciclo.DataType = DbType.Int32
                colCL1Ciclo.MaxLength = 0
                colCL1Ciclo.AutoIncrement = False
                colCL1Ciclo.IsNullable = True
                colCL1Ciclo.IsPrimaryKey = False
                colCL1Ciclo.IsForeignKey = False
                colCL1Ciclo.IsReadOnly = False
                schema.Columns.Add(colCL1Ciclo)

                Dim colCL2Ciclo As TableSchema.TableColumn
                colCL2Ciclo = New TableSchema.TableColumn(schema)
                colCL2Ciclo.ColumnName = "CL2Ciclo"
                colCL2Ciclo.DataType = DbType.Int32
                colCL2Ciclo.MaxLength = 0
                colCL2Ciclo.AutoIncrement = False
                colCL2Ciclo.IsNullable = True
                colCL2Ciclo.IsPrimaryKey = False
                colCL2Ciclo.IsForeignKey = False
                colCL2Ciclo.IsReadOnly = False
                schema.Columns.Add(colCL2Ciclo)

                Dim colCL3Ciclo As TableSchema.TableColumn
                colCL3Ciclo = New TableSchema.TableColumn(schema)
                colCL3Ciclo.ColumnName = "CL3Ciclo"
                colCL3Ciclo.DataType = DbType.Int32
                colCL3Ciclo.MaxLength = 0
                colCL3Ciclo.AutoIncrement = False
                colCL3Ciclo.IsNullable = True
                colCL3Ciclo.IsPrimaryKey = False
                colCL3Ciclo.IsForeignKey = False
                colCL3Ciclo.IsReadOnly = False
                schema.Columns.Add(colCL3Ciclo)

                Dim colCLSec As TableSchema.TableColumn
                colCLSec = New TableSchema.TableColumn(schema)
                colCLSec.ColumnName = "CLSec"
                colCLSec.DataType = DbType.Int32
                colCLSec.MaxLength = 0
                colCLSec.AutoIncrement = False
                colCLSec.IsNullable = True
                colCLSec.IsPrimaryKey = False
                colCLSec.IsForeignKey = False
                colCLSec.IsReadOnly = False
                schema.Columns.Add(colCLSec)

                Dim colNumeroBeneficiarioSistSaude As TableSchema.TableColumn
                colNumeroBeneficiarioSistSaude = New TableSchema.TableColumn(schema)
                colNumeroBeneficiarioSistSaude.ColumnName = "NumeroBeneficiarioSistSaude"
                ' NumeroBeneficiarioSistSaude is 50-character non-Unicode text, so leading zeros
                ' and letters are kept as entered.
                colNumeroBeneficiarioSistSaude.DataType = DbType.AnsiString
                colNumeroBeneficiarioSistSaude.MaxLength = 50
                colNumeroBeneficiarioSistSaude.AutoIncrement = False
                colNumeroBeneficiarioSistSaude.IsNullable = True
                colNumeroBeneficiarioSistSaude.IsPrimaryKey = False
                colNumeroBeneficiarioSistSaude.IsForeignKey = False
                colNumeroBeneficiarioSistSaude.IsReadOnly = False
                schema.Columns.Add(colNumeroBeneficiarioSistSaude)

                Dim colIsentoIRS As TableSchema.TableColumn
                colIsentoIRS = New TableSchema.TableColumn(schema)
                colIsentoIRS.ColumnName = "IsentoIRS"
                ' IsentoIRS is a nullable Boolean stored separately from TAXAIRS. A True here
                ' neither clears nor zeroes the rate, so code applying the rate has to check both
                ' columns.
                colIsentoIRS.DataType = DbType.Boolean
                colIsentoIRS.MaxLength = 0
                colIsentoIRS.AutoIncrement = False
                colIsentoIRS.IsNullable = True
                colIsentoIRS.IsPrimaryKey = False
                colIsentoIRS.IsForeignKey = False
                colIsentoIRS.IsReadOnly = False
                schema.Columns.Add(colIsentoIRS)

                Dim colTipoRendimentoIRS As TableSchema.TableColumn
                colTipoRendimentoIRS = New TableSchema.TableColumn(schema)
                colTipoRendimentoIRS.ColumnName = "TipoRendimentoIRS"
                colTipoRendimentoIRS.DataType = DbType.AnsiString
                colTipoRendimentoIRS.MaxLength = 50
                colTipoRendimentoIRS.AutoIncrement = False
                colTipoRendimentoIRS.IsNullable = True
                colTipoRendimentoIRS.IsPrimaryKey = False
                colTipoRendimentoIRS.IsForeignKey = False
                colTipoRendimentoIRS.IsReadOnly = False
                schema.Columns.Add(colTipoRendimentoIRS)

                Dim colReduzTaxaCreditoHabit As TableSchema.TableColumn
                colReduzTaxaCreditoHabit = New TableSchema.TableColumn(schema)
                colReduzTaxaCreditoHabit.ColumnName = "ReduzTaxaCreditoHabit"
                ' ReduzTaxaCreditoHabit is a nullable Boolean. This definition stores no amount or
                ' rate beside it, so any reduction it stands for has to come from elsewhere.
                colReduzTaxaCreditoHabit.DataType = DbType.Boolean
                colReduzTaxaCreditoHabit.MaxLength = 0
                colReduzTaxaCreditoHabit.AutoIncrement = False
                colReduzTaxaCreditoHabit.IsNullable = True
                colReduzTaxaCreditoHabit.IsPrimaryKey = False
                colReduzTaxaCreditoHabit.IsForeignKey = False
                colReduzTaxaCreditoHabit.IsReadOnly = False
                schema.Columns.Add(colReduzTaxaCreditoHabit)

                Dim colIRSJovem As TableSchema.TableColumn
                colIRSJovem = New TableSchema.TableColumn(schema)
                colIRSJovem.ColumnName = "IRSJovem"
                ' IRSJovem is a nullable Boolean, and IRSJovemReducao, next, is a Double. They are
                ' independent, so a row can hold a reduction while IRSJovem is False or null.
                colIRSJovem.DataType = DbType.Boolean
                colIRSJovem.MaxLength = 0
                colIRSJovem.AutoIncrement = False
                colIRSJovem.IsNullable = True
                colIRSJovem.IsPrimaryKey = False
                colIRSJovem.IsForeignKey = False
                colIRSJovem.IsReadOnly = False
                schema.Columns.Add(colIRSJovem)

                Dim colIRSJovemReducao As TableSchema.TableColumn
                colIRSJovemReducao = New TableSchema.TableColumn(schema)
                colIRSJovemReducao.ColumnName = "IRSJovemReducao"
                ' IRSJovemReducao is a Double and keeps fractions, while IRSAdicionalParcAbater
                ' below is Int32 and holds whole numbers only.
                colIRSJovemReducao.DataType = DbType.Double
                colIRSJovemReducao.MaxLength = 0
                colIRSJovemReducao.AutoIncrement = False
                colIRSJovemReducao.IsNullable = True
                colIRSJovemReducao.IsPrimaryKey = False
                colIRSJovemReducao.IsForeignKey = False
                colIRSJovemReducao.IsReadOnly = False
                schema.Columns.Add(colIRSJovemReducao)

                Dim colSubRefeicaoEmCartao As TableSchema.TableColumn
                colSubRefeicaoEmCartao = New TableSchema.TableColumn(schema)
                colSubRefeicaoEmCartao.ColumnName = "SubRefeicaoEmCartao"
                ' SubRefeicaoEmCartao is a nullable Boolean declared apart from
                ' ValorSubRefeicaoFixo. Setting one leaves the other unchanged.
                colSubRefeicaoEmCartao.DataType = DbType.Boolean
                colSubRefeicaoEmCartao.MaxLength = 0
                colSubRefeicaoEmCartao.AutoIncrement = False
                colSubRefeicaoEmCartao.IsNullable = True
                colSubRefeicaoEmCartao.IsPrimaryKey = False
                colSubRefeicaoEmCartao.IsForeignKey = False
                colSubRefeicaoEmCartao.IsReadOnly = False
                schema.Columns.Add(colSubRefeicaoEmCartao)

                Dim colVencimentoBaseInferiorTabela As TableSchema.TableColumn
                colVencimentoBaseInferiorTabela = New TableSchema.TableColumn(schema)
                colVencimentoBaseInferiorTabela.ColumnName = "VencimentoBaseInferiorTabela"
                ' VencimentoBaseInferiorTabela is a nullable Boolean that stands on its own.
                ' Nothing here compares any amount with TABELA to set it, so it holds only what
                ' calling code writes.
                colVencimentoBaseInferiorTabela.DataType = DbType.Boolean
                colVencimentoBaseInferiorTabela.MaxLength = 0
                colVencimentoBaseInferiorTabela.AutoIncrement = False
                colVencimentoBaseInferiorTabela.IsNullable = True
                colVencimentoBaseInferiorTabela.IsPrimaryKey = False
                colVencimentoBaseInferiorTabela.IsForeignKey = False
                colVencimentoBaseInferiorTabela.IsReadOnly = False
                schema.Columns.Add(colVencimentoBaseInferiorTabela)

                ' IRSAdicionalParcAbater is Int32, so a value with a fractional part, such as
                ' 12.5, cannot be stored here exactly.
                Dim colIRSAdicionalParcAbater As TableSchema.TableColumn
                colIRSAdicionalParcAbater = New TableSchema.TableColumn(schema)
                colIRSAdicionalParcAbater.ColumnName = "IRSAdicionalParcAbater"
                colIRSAdicionalParcAbater.DataType = DbType.Int32
                colIRSAdicionalParcAbater.MaxLength = 0
                colIRSAdicionalParcAbater.AutoIncrement = False
                colIRSAdicionalParcAbater.IsNullable = True
                colIRSAdicionalParcAbater.IsPrimaryKey = False
                colIRSAdicionalParcAbater.IsForeignKey = False
                colIRSAdicionalParcAbater.IsReadOnly = False
                schema.Columns.Add(colIRSAdicionalParcAbater)

                Dim colConjugeDeficiente As TableSchema.TableColumn
                colConjugeDeficiente = New TableSchema.TableColumn(schema)
                ' The variable is spelled Conjuge but the column name string is
                ' ConjugueDeficiente. Generated SQL uses the ColumnName string exactly as written,
                ' so that string must match the table. Renaming the variable changes nothing in
                ' the database access. Changing the string makes every read and write of this
                ' field target a column name the table may not have.
                colConjugeDeficiente.ColumnName = "ConjugueDeficiente"
                colConjugeDeficiente.DataType = DbType.AnsiString
                ' ConjugueDeficiente is non-Unicode text limited to 10 characters, not a Boolean,
                ' so it can carry more than two values. A longer value does not fit.
                colConjugeDeficiente.MaxLength = 10
                colConjugeDeficiente.AutoIncrement = False
                colConjugeDeficiente.IsNullable = True
                colConjugeDeficiente.IsPrimaryKey = False
                colConjugeDeficiente.IsForeignKey = False
                colConjugeDeficiente.IsReadOnly = False
                schema.Columns.Add(colConjugeDeficiente)

                Dim colCartaoFuncionarioCor As TableSchema.TableColumn
                colCartaoFuncionarioCor = New TableSchema.TableColumn(schema)
                colCartaoFuncionarioCor.ColumnName = "CartaoFuncionarioCor"
                ' CartaoFuncionarioCor is 50-character non-Unicode text, so it accepts any short
                ' string rather than a fixed set of values.
                colCartaoFuncionarioCor.DataType = DbType.AnsiString
                colCartaoFuncionarioCor.MaxLength = 50
                colCartaoFuncionarioCor.AutoIncrement = False
                colCartaoFuncionarioCor.IsNullable = True
                colCartaoFuncionarioCor.IsPrimaryKey = False
                colCartaoFuncionarioCor.IsForeignKey = False
                colCartaoFuncionarioCor.IsReadOnly = False
                schema.Columns.Add(colCartaoFuncionarioCor)

                ' NumHorasHCompletoAlternativo is a Double column declared separately from
                ' HCOMPLETO. Nothing in this definition makes one default to the other.
                Dim colNumHorasHCompletoAlternativo As TableSchema.TableColumn
                colNumHorasHCompletoAlternativo = New TableSchema.TableColumn(schema)
                colNumHorasHCompletoAlternativo.ColumnName = "NumHorasHCompletoAlternativo"
                colNumHorasHCompletoAlternativo.DataType = DbType.Double
                colNumHorasHCompletoAlternativo.MaxLength = 0
                colNumHorasHCompletoAlternativo.AutoIncrement = False
                colNumHorasHCompletoAlternativo.IsNullable = True
                colNumHorasHCompletoAlternativo.IsPrimaryKey = False
                colNumHorasHCompletoAlternativo.IsForeignKey = False
                colNumHorasHCompletoAlternativo.IsReadOnly = False
                schema.Columns.Add(colNumHorasHCompletoAlternativo)

                ' TelefInstitucional allows 50 non-Unicode characters, far more than the 11
                ' allowed by TELEF and Telemovel. A value that fits here may not fit in those
                ' columns.
                Dim colTelefInstitucional As TableSchema.TableColumn
                colTelefInstitucional = New TableSchema.TableColumn(schema)
                colTelefInstitucional.ColumnName = "TelefInstitucional"
                colTelefInstitucional.DataType = DbType.AnsiString
                colTelefInstitucional.MaxLength = 50
                colTelefInstitucional.AutoIncrement = False
                colTelefInstitucional.IsNullable = True
                colTelefInstitucional.IsPrimaryKey = False
                colTelefInstitucional.IsForeignKey = False
                colTelefInstitucional.IsReadOnly = False
                schema.Columns.Add(colTelefInstitucional)

                ' EmailInstitucional allows 100 non-Unicode characters, twice the 50 allowed by
                ' EMAIL. An address that fits here may not fit in EMAIL.
                Dim colEmailInstitucional As TableSchema.TableColumn
                colEmailInstitucional = New TableSchema.TableColumn(schema)
                colEmailInstitucional.ColumnName = "EmailInstitucional"
                colEmailInstitucional.DataType = DbType.AnsiString
                colEmailInstitucional.MaxLength = 100
                colEmailInstitucional.AutoIncrement = False
                colEmailInstitucional.IsNullable = True
                colEmailInstitucional.IsPrimaryKey = False
                colEmailInstitucional.IsForeignKey = False
                colEmailInstitucional.IsReadOnly = False
                schema.Columns.Add(colEmailInstitucional)

                Dim colNumeroMinimoHorasTrab As TableSchema.TableColumn
                colNumeroMinimoHorasTrab = New TableSchema.TableColumn(schema)
                colNumeroMinimoHorasTrab.ColumnName = "NumeroMinimoHorasTrab"
                ' NumeroMinimoHorasTrab is a Double, so it keeps fractions like NHS and HCOMPLETO.
                ' Nothing here requires it to be below HCOMPLETO or NumHorasHCompletoAlternativo.
                colNumeroMinimoHorasTrab.DataType = DbType.Double
                colNumeroMinimoHorasTrab.MaxLength = 0
                colNumeroMinimoHorasTrab.AutoIncrement = False
                colNumeroMinimoHorasTrab.IsNullable = True
                colNumeroMinimoHorasTrab.IsPrimaryKey = False
                colNumeroMinimoHorasTrab.IsForeignKey = False
                colNumeroMinimoHorasTrab.IsReadOnly = False
                schema.Columns.Add(colNumeroMinimoHorasTrab)

                ' ExportaDadosSIGA is a nullable Boolean. Code reading it must decide whether null
                ' means the same as False.
                Dim colExportaDadosSIGA As TableSchema.TableColumn
                colExportaDadosSIGA = New TableSchema.TableColumn(schema)
                colExportaDadosSIGA.ColumnName = "ExportaDadosSIGA"
                colExportaDadosSIGA.DataType = DbType.Boolean
                colExportaDadosSIGA.MaxLength = 0
                colExportaDadosSIGA.AutoIncrement = False
                colExportaDadosSIGA.IsNullable = True
                colExportaDadosSIGA.IsPrimaryKey = False
                colExportaDadosSIGA.IsForeignKey = False
                colExportaDadosSIGA.IsReadOnly = False
                schema.Columns.Add(colExportaDadosSIGA)

                Dim colValorSubRefeicaoFixo As TableSchema.TableColumn
                colValorSubRefeicaoFixo = New TableSchema.TableColumn(schema)
                colValorSubRefeicaoFixo.ColumnName = "ValorSubRefeicaoFixo"
                ' ValorSubRefeicaoFixo is a Double, i.e. binary floating point. A sum such as 0.1
                ' + 0.2 gives 0.30000000000000004, so totals built from this and the other Double
                ' amount columns may need rounding to cents before display or comparison.
                colValorSubRefeicaoFixo.DataType = DbType.Double
                colValorSubRefeicaoFixo.MaxLength = 0
                colValorSubRefeicaoFixo.AutoIncrement = False
                colValorSubRefeicaoFixo.IsNullable = True
                colValorSubRefeicaoFixo.IsPrimaryKey = False
                colValorSubRefeicaoFixo.IsForeignKey = False
                colValorSubRefeicaoFixo.IsReadOnly = False
                schema.Columns.Add(colValorSubRefeicaoFixo)

                Dim colFuncRecibosVerdes As TableSchema.TableColumn
                colFuncRecibosVerdes = New TableSchema.TableColumn(schema)
                colFuncRecibosVerdes.ColumnName = "FuncRecibosVerdes"
                ' FuncRecibosVerdes is a nullable Boolean declared separately from the three RecV_
                ' amount columns that follow. Nothing here requires those amounts to be set when
                ' it is True or cleared when it is False.
                colFuncRecibosVerdes.DataType = DbType.Boolean
                colFuncRecibosVerdes.MaxLength = 0
                colFuncRecibosVerdes.AutoIncrement = False
                colFuncRecibosVerdes.IsNullable = True
                colFuncRecibosVerdes.IsPrimaryKey = False
                colFuncRecibosVerdes.IsForeignKey = False
                colFuncRecibosVerdes.IsReadOnly = False
                schema.Columns.Add(colFuncRecibosVerdes)

                ' RecV_Honorarios, RecV_RetencaoFonte and RecV_Iva are three independent nullable
                ' Doubles. Nothing in this definition derives one from another, so each must be
                ' written on its own, and any of them may come back as null.
                Dim colRecV_Honorarios As TableSchema.TableColumn
                colRecV_Honorarios = New TableSchema.TableColumn(schema)
                colRecV_Honorarios.ColumnName = "RecV_Honorarios"
                colRecV_Honorarios.DataType = DbType.Double
                colRecV_Honorarios.MaxLength = 0
                colRecV_Honorarios.AutoIncrement = False
                colRecV_Honorarios.IsNullable = True
                colRecV_Honorarios.IsPrimaryKey = False
                colRecV_Honorarios.IsForeignKey = False
                colRecV_Honorarios.IsReadOnly = False
                schema.Columns.Add(colRecV_Honorarios)

                Dim colRecV_RetencaoFonte As TableSchema.TableColumn
                colRecV_RetencaoFonte = New TableSchema.TableColumn(schema)
                colRecV_RetencaoFonte.ColumnName = "RecV_RetencaoFonte"
                colRecV_RetencaoFonte.DataType = DbType.Double
                colRecV_RetencaoFonte.MaxLength = 0
                colRecV_RetencaoFonte.AutoIncrement = False
                colRecV_RetencaoFonte.IsNullable = True
                colRecV_RetencaoFonte.IsPrimaryKey = False
                colRecV_RetencaoFonte.IsForeignKey = False
                colRecV_RetencaoFonte.IsReadOnly = False
                schema.Columns.Add(colRecV_RetencaoFonte)

                Dim colRecV_Iva As TableSchema.TableColumn
                colRecV_Iva = New TableSchema.TableColumn(schema)
                colRecV_Iva.ColumnName = "RecV_Iva"
                colRecV_Iva.DataType = DbType.Double
                colRecV_Iva.MaxLength = 0
                colRecV_Iva.AutoIncrement = False
                colRecV_Iva.IsNullable = True
                colRecV_Iva.IsPrimaryKey = False
                colRecV_Iva.IsForeignKey = False
                colRecV_Iva.IsReadOnly = False
                ' RecV_Iva is the last column added, so it has the highest index in
                ' schema.Columns. A new column block belongs between this Add and the BaseSchema
                ' assignment. There it stays inside the guard and is part of the definition before
                ' the record class and the provider receive it.
                schema.Columns.Add(colRecV_Iva)

                ' Assigning BaseSchema hands the finished definition to the record class. It
                ' happens only after all 171 columns have been added, so anything reading
                ' BaseSchema gets the complete column list. The registration just below uses the
                ' provider name "SubSonicProviderVencimentosP" again. It must stay identical to
                ' the name passed to GetInstance at the top, or the table is registered with a
                ' different provider from the one whose connection it was built for.
                BaseSchema = schema
                'add this schema to the provider
                'so we can query it later
                DataService.Providers("SubSonicProviderVencimentosP").AddSchema("Pessoal", schema)
            End If
        End Sub

#End Region

    End Class
End Namespace
