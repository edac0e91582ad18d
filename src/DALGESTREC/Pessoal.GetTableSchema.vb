Imports SubSonic
Imports SubSonic.Utilities
Imports System
Imports System.Data

Namespace LorroTix.DALGESTREC
Partial Public Class Pessoal
    Inherits ActiveRecord(Of Pessoal)

#Region "Schema"
    ''' <summary>
    ''' Builds the column layout of the Pessoal table and hands it to SubSonic, which uses these
    ''' names and types when it loads and saves Pessoal records. Every ColumnName must match the
    ''' database column exactly. A misspelt name still compiles but fails in the SQL built from it.
    ''' </summary>
    Private Shared Sub GetTableSchema()


        ' Skips the whole build once IsSchemaInitialized reports a schema, so the column list is
        ' created and registered with the provider once rather than on every call.
        If Not IsSchemaInitialized Then

            'Schema Initialization 
            'Real Name
            Dim schema As New TableSchema.Table("Pessoal", TableType.Table, DataService.GetInstance("SubSonicProviderGestRec"))
            ' Starts from an empty collection, and the columns below are added in the order they
            ' appear. A column missing from this list is neither loaded nor saved through this
            ' class, even if the table has it.
            schema.Columns = New TableSchema.TableColumnCollection()
            ' Qualifies the table with the dbo schema, so a table moved to another schema needs
            ' this value changed as well.
            schema.SchemaName = "dbo"

            'Columns
            Dim col As New TableSchema.TableColumn(schema)
            ' NUMPROC is the only column with IsPrimaryKey True, so it alone identifies a record
            ' when loading, updating or deleting. AutoIncrement means the database supplies the
            ' value on insert, so a new record has no usable key until it has been saved.
            col.ColumnName = "NUMPROC"
            ' NUMPROC is declared Int32, so any key carried through this class lies between
            ' -2,147,483,648 and 2,147,483,647. A key above 2,147,483,647 cannot be held by this
            ' column definition.
            col.DataType = DbType.Int32
            ' MaxLength 0 is used for every Int32, Double, DateTime and Boolean column here. Only
            ' the text columns carry a length.
            col.MaxLength = 0
            ' NUMPROC is the only column with AutoIncrement True, and every other column below
            ' sets it False. It is therefore the only column whose value this layout leaves to the
            ' database.
            col.AutoIncrement = True
            ' The key is the only column declared not nullable. Every other column below accepts
            ' null, so code reading them must handle a missing value.
            col.IsNullable = False
            ' IsPrimaryKey True goes with IsNullable False just above. A key column that allowed
            ' null could not single out one row, so the two settings belong together.
            col.IsPrimaryKey = True
            ' Even the key is not flagged as a foreign key, so nothing in this schema describes
            ' NUMPROC as pointing at a row of another table.
            col.IsForeignKey = False
            ' IsReadOnly is False on every column, including the key, so no column is kept out of
            ' saves by this flag.
            col.IsReadOnly = False
            ' NUMPROC is added before any other column. Code that walks schema.Columns by position
            ' finds the key at index 0 and ExportarMISI at the last index.
            schema.Columns.Add(col)

            ' A fresh TableColumn is created before each column's settings, so the assignments
            ' that follow are made on a new object rather than on the one just added to the
            ' collection.
            col = New TableSchema.TableColumn(schema)
            ' NOME is the first text column. As in the other 255-character AnsiString columns, a
            ' 255-character value fits exactly and a 256-character value exceeds the declared
            ' length.
            col.ColumnName = "NOME"
            ' AnsiString is non-Unicode text, unlike the String columns such as TELEF. Characters
            ' outside the database code page cannot be kept as typed in NOME or in any other
            ' AnsiString column.
            col.DataType = DbType.AnsiString
            ' MaxLength 255 counts characters. With a single-byte code page that is also 255
            ' bytes.
            col.MaxLength = 255
            col.AutoIncrement = False
            ' With IsNullable True, a record with no NOME at all still fits this layout, because
            ' no text column demands a value.
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            ' Every block from here on sets the same eight properties in the same order:
            ' ColumnName, DataType, MaxLength, AutoIncrement, IsNullable, IsPrimaryKey,
            ' IsForeignKey and IsReadOnly. Comparing two blocks line by line shows at once that
            ' only the name, type and length vary.
            col = New TableSchema.TableColumn(schema)
            ' Sexo is the only fixed-length column in this layout. Every other text column is a
            ' variable-length String or AnsiString, so trailing padding on read appears only here.
            col.ColumnName = "Sexo"
            ' AnsiStringFixedLength makes Sexo a fixed-width column of 2 characters. A
            ' one-character value is padded to that width with a trailing space when read back, so
            ' compare it trimmed.
            col.DataType = DbType.AnsiStringFixedLength
            ' With a fixed width of 2, every stored value takes two characters. An empty string
            ' comes back as two spaces, while null stays null.
            col.MaxLength = 2
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DATA_NAS"
            ' DATA_NAS is the first of the DateTime columns. Like each of them it carries a time
            ' of day as well as a date, so two values on the same day can differ in their time
            ' part and fail an equality test unless only the Date part is compared.
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' DATA_NAS1 is a text column alongside the DateTime column DATA_NAS, and nothing in
            ' this layout keeps the two in step, so writing one does not change the other. The
            ' same pairing holds for DATA_EMI1, DATA_VAL1, DATATC1, DATASAI1 and DATAINIC1 with
            ' their DateTime columns.
            col.ColumnName = "DATA_NAS1"
            ' DbType.String makes DATA_NAS1 Unicode text, while the names and addresses around it
            ' are AnsiString. That choice affects which characters are kept, not the length limit
            ' of 50 characters.
            col.DataType = DbType.String
            ' DATA_NAS1 allows 50 characters, while the other text date columns allow only 10. A
            ' value copied from here into one of them can be too long.
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' MORADA, CODPOST, CAT, HABILIT, CONSBF and SITUAC share the same 255-character
            ' AnsiString settings. Each is its own block, so changing the limit of one leaves the
            ' others as they are.
            col.ColumnName = "MORADA"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' CODPOST is 255-character text, and ID_CodPostal further down is an Int32. This
            ' layout keeps no link between them, so each can be set without the other.
            col.ColumnName = "CODPOST"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "TELEF"
            ' TELEF and Telemovel are declared String, so they are kept as text. A leading zero or
            ' a leading plus sign survives, which a Double column such as NUMERO_BI would drop,
            ' since 0912 or +351 would be read back as 912 or 351.
            col.DataType = DbType.String
            ' TELEF holds at most 11 characters, counting any spaces or signs. A 9-digit number
            ' with a 4-character prefix is 13 characters and will not fit. Telemovel has the same
            ' limit.
            col.MaxLength = 11
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Telemovel"
            col.DataType = DbType.String
            col.MaxLength = 11
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "EMAIL"
            ' EMAIL is limited to 50 non-Unicode characters, so a longer address will not fit.
            col.DataType = DbType.AnsiString
            ' With 50 characters as the limit, an address made of a 40-character local part, the @
            ' sign and a 10-character domain is 40 + 1 + 10 = 51 characters and exceeds the
            ' declared length.
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' NUMECAN is 10-character Unicode text rather than a number, so a value such as
            ' 0000012345 keeps all ten characters, leading zeros included.
            col.ColumnName = "NUMECAN"
            col.DataType = DbType.String
            col.MaxLength = 10
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "NUMERO_BI"
            ' NUMERO_BI is a Double, so it stores a number rather than text. Leading zeros are
            ' lost, and whole numbers are exact only up to 2^53 = 9,007,199,254,740,992. The same
            ' applies to the other Double number columns such as NUMERO_CGA, NUMASSP and
            ' NUM_SINDIC.
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' ARQUIVO (10-character String), ID_Arquivo (Int32) and NumArquivo (50-character
            ' AnsiString) are three separate columns, and none is derived from another here.
            col.ColumnName = "ARQUIVO"
            col.DataType = DbType.String
            ' ARQUIVO is limited to 10 characters, while NumArquivo allows 50, so a value taken
            ' from NumArquivo can be longer than ARQUIVO accepts.
            col.MaxLength = 10
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' DATA_EMI and DATA_VAL are separate nullable dates. This layout does not require
            ' DATA_VAL to fall after DATA_EMI, and either may be set while the other is null.
            col.ColumnName = "DATA_EMI"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DATA_VAL"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DATA_EMI1"
            ' Because DATA_EMI1 is a String, sorting on it orders characters, not dates. Written
            ' day first, 01/02/2001 sorts before 31/12/2000, since '0' comes before '3', although
            ' it is the later date.
            col.DataType = DbType.String
            ' Ten characters fit a date written with a four-digit year and two separators, as in
            ' 31/12/2000 (2 + 1 + 2 + 1 + 4 = 10). A longer form, such as one that includes a
            ' time, will not fit.
            col.MaxLength = 10
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DATA_VAL1"
            col.DataType = DbType.String
            col.MaxLength = 10
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "ESTADO"
            ' An empty string and null are different values for ESTADO. Both fit the one-character
            ' limit, and nothing in this layout turns one into the other.
            col.DataType = DbType.String
            ' ESTADO holds one character only, so a two-character code would not fit. DOCENTE and
            ' DECDEF follow the same one-character rule.
            col.MaxLength = 1
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DOCENTE"
            col.DataType = DbType.String
            col.MaxLength = 1
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "VINC"
            col.DataType = DbType.String
            ' VINC is two-character text, while Vinculo and SegundoVinculo further down are Int32.
            ' This layout ties none of them together.
            col.MaxLength = 2
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' NHS and HCOMPLETO are neighbouring Double columns with identical settings. Neither
            ' is computed from the other in this layout.
            col.ColumnName = "NHS"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "HCOMPLETO"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "GR"
            col.DataType = DbType.AnsiString
            ' GR allows 53 characters, not the 50 or 255 used by most other text columns. A value
            ' copied from a 255-character column can be too long for it.
            col.MaxLength = 53
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' CAT and ID_Categoria are both nullable, so either may hold a value while the other
            ' is null. Code reading one cannot rely on the other being set.
            col.ColumnName = "CAT"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' ID_Categoria sits beside the text column CAT. Like every ID column here, it has
            ' IsForeignKey False, so this layout declares no link to another table and SubSonic
            ' will not treat it as one.
            col.ColumnName = "ID_Categoria"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' TABELA is a Double, so a whole value such as 3 is held as 3.0 and needs a conversion
            ' wherever an Integer is expected.
            col.ColumnName = "TABELA"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' ESCALAO is 50-character text, while ESCALAO_SF further down is a Double. They are
            ' separate columns, and this layout derives neither from the other.
            col.ColumnName = "ESCALAO"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Like the other Double columns, CF accepts zero and negative values. Nothing in this
            ' layout limits its range beyond what a Double can hold.
            col.ColumnName = "CF"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "HABILIT"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' NUMFIL and NFILDEF are separate Double columns, and this layout sets no relation
            ' between their values.
            col.ColumnName = "NUMFIL"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "NFILDEF"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "ABONOS"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "ESCALAO_SF"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Whole values stored in NUMTIT round-trip exactly, since a Double represents every
            ' integer up to 2^53. Only fractional values are approximate.
            col.ColumnName = "NUMTIT"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DECDEF"
            col.DataType = DbType.String
            col.MaxLength = 1
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "CONSBF"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "REPFIN"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "NIB"
            col.DataType = DbType.String
            ' NIB is at most 24 characters, separators included. Because it is text, leading zeros
            ' are kept, unlike in the Double number columns.
            col.MaxLength = 24
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' BANCO is 20-character Unicode text and BALCAO, right after it, is 50-character
            ' AnsiString. A value moved from BALCAO into BANCO can be longer than 20 characters.
            col.ColumnName = "BANCO"
            col.DataType = DbType.String
            col.MaxLength = 20
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "BALCAO"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "NUMERO_CGA"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' TAXAIRS carries no scale of its own. The same rate can be written as 0.115 or as
            ' 11.5 depending on the code that stores it, and this layout accepts either.
            col.ColumnName = "TAXAIRS"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' NUMEROADSE is 12-character text, while TipoADSE further down is an Int32. The two
            ' are independent columns in this layout.
            col.ColumnName = "NUMEROADSE"
            col.DataType = DbType.String
            col.MaxLength = 12
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "INDICE"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "NUMASSP"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' CAIXA_ME and CAIXA_MF are separate Double columns with identical settings, and
            ' writing one leaves the other unchanged.
            col.ColumnName = "CAIXA_ME"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "CAIXA_MF"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' SEGURO2 has the same Double settings as SEGURO, and nothing in this layout keeps the
            ' two in step.
            col.ColumnName = "SEGURO"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "SEGURO2"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' SINDICATO is a Double like NUM_SINDIC right after it, so both hold numbers and
            ' neither can hold text.
            col.ColumnName = "SINDICATO"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "NUM_SINDIC"
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' A null in DATATC, DATASAI or DATAINIC is different from any date. A .NET DateTime
            ' cannot itself be null, so code needing a date here must check for null before using
            ' the value.
            col.ColumnName = "DATATC"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DATASAI"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DATAINIC"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Writing a date into DATATC1 as text checks nothing about the date. A string such as
            ' 31/02/2000 fits the ten characters although no such day exists.
            col.ColumnName = "DATATC1"
            col.DataType = DbType.String
            col.MaxLength = 10
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DATASAI1"
            col.DataType = DbType.String
            col.MaxLength = 10
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DATAINIC1"
            col.DataType = DbType.String
            col.MaxLength = 10
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' SITUAC and DescricaoSituacao are both 255-character text, while Situacao and
            ' IDEscolaSituacao further down are Int32. This layout links none of the four.
            col.ColumnName = "SITUAC"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "OBS"
            ' OBS is the only column whose MaxLength is Integer.MaxValue. Every other text column
            ' has a limit between 1 and 255 characters.
            col.DataType = DbType.AnsiString
            ' Integer.MaxValue (2,147,483,647) as MaxLength marks OBS as text without a practical
            ' length limit, unlike the 255-character columns such as SITUAC.
            col.MaxLength = Integer.MaxValue
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' A value of 0 in ID_EstadoCivil is an ordinary integer and not the same as null. This
            ' layout gives 0 no special meaning in any Int32 column.
            col.ColumnName = "ID_EstadoCivil"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "ID_CodPostal"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "ID_Arquivo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "ID_FuncResponsavel"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Activo"
            ' Activo is a nullable Boolean, so it has three states: True, False and null. A test
            ' for "not active" must decide how null counts. The same holds for every Boolean
            ' column below.
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Extra is 10-character Unicode text, not a Boolean like the columns around it, so it
            ' holds any short string, an empty one included.
            col.ColumnName = "Extra"
            col.DataType = DbType.String
            col.MaxLength = 10
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' PertenceEscola and PertenceZona are separate nullable Boolean columns. Both may be
            ' True at once, because this layout sets no rule between them.
            col.ColumnName = "PertenceEscola"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "PertenceZona"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Destacado and Requisitado are likewise independent flags. Setting one to True leaves
            ' the other as it was.
            col.ColumnName = "Destacado"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Requisitado"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' OndeEscola and OndeSituacao are free 255-character text. Escola and IDEscolaSituacao
            ' further down hold Int32 values, and nothing here keeps the text and the numbers
            ' consistent.
            col.ColumnName = "OndeEscola"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "OndeSituacao"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' DataConcProf is a nullable DateTime with no text column beside it, unlike DATA_NAS
            ' with DATA_NAS1.
            col.ColumnName = "DataConcProf"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "IDEscalaoGrupo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DR"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' DataDR sits between two 50-character AnsiString columns and is the only DateTime of
            ' the three.
            col.ColumnName = "DataDR"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "ClassifDR"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' ProcessoTransferido is text, not a Boolean, so any non-empty string counts as a
            ' value and there is no built-in True or False for it.
            col.ColumnName = "ProcessoTransferido"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' ExoneracaoDR is 255-character text and Exoneracao is a DateTime. They are set
            ' independently, so one may be filled while the other is null.
            col.ColumnName = "ExoneracaoDR"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Exoneracao"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' AposentacaoDR and AposentacaoData follow the same split as the pair above, with a
            ' 255-character text column beside a separate nullable DateTime.
            col.ColumnName = "AposentacaoDR"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "AposentacaoData"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' LimiteIdade is stored as its own DateTime and not computed here from DATA_NAS. If
            ' DATA_NAS changes, LimiteIdade keeps whatever value it had.
            col.ColumnName = "LimiteIdade"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Falecimento is a nullable DateTime. Setting it changes neither Activo nor Deleted,
            ' since this layout copies nothing between columns.
            col.ColumnName = "Falecimento"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "SegurancaSocial"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' TipoContrato is free text of up to 50 characters with nothing restricting it to a
            ' fixed set of values, so two records can hold differently spelt forms of the same
            ' entry.
            col.ColumnName = "TipoContrato"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "IDGrauAcademico"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Vinculo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' SubSonic's ActiveRecord treats a column named Deleted as a logical-delete flag: its
            ' Delete calls set this column instead of removing the row, while Destroy removes it.
            ' Renaming the column changes that behaviour. Being nullable, a row can also hold null
            ' here, which is neither True nor False.
            col.ColumnName = "Deleted"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' DataEntradaEscola is a DateTime separate from the Int32 Escola column, so changing
            ' Escola does not update this date.
            col.ColumnName = "DataEntradaEscola"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Nacionalidade"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Nacionalidade, Distrito, Concelho and Freguesia are plain Int32 values with no
            ' declared key. Nothing in this layout checks that a value matches an entry anywhere
            ' else.
            col.ColumnName = "Distrito"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Concelho"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Freguesia"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Provimento is an Int32, while CodProvimentoME further down is 50-character text. The
            ' two are separate, and neither is derived from the other here.
            col.ColumnName = "Provimento"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Escola"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Situacao"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "DescricaoSituacao"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "SubstituicaoTemporaria"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Acumulacao is 255-character text placed between two Boolean columns. It is not a
            ' flag and accepts any text.
            col.ColumnName = "Acumulacao"
            col.DataType = DbType.AnsiString
            col.MaxLength = 255
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' ApoioEducativo is a single nullable Boolean, while ApoioPre, Apoio1Ciclo,
            ' Apoio2Ciclo, Apoio3Ciclo and ApoioSec further down are five Int32 columns. This
            ' layout links none of them.
            col.ColumnName = "ApoioEducativo"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "HorasLectivas"
            ' HorasLectivas and HorasNLectivas are Int32 and accept whole numbers only. NHS and
            ' HCOMPLETO are Double and also accept fractions, so a value such as 1.5 fits those
            ' two but not these.
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' Moving a Double such as NHS into HorasNLectivas with CInt rounds it, and halves go
            ' to the even number: 22.5 becomes 22 and 23.5 becomes 24.
            col.ColumnName = "HorasNLectivas"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "IDEscolaSituacao"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' DescontaSS is a Boolean kept apart from TaxaSS right after it. A record may hold a
            ' TaxaSS value while DescontaSS is False or null, since nothing here ties them.
            col.ColumnName = "DescontaSS"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "TaxaSS"
            ' TaxaSS and TaxaSSAntiga are Int32, so a fractional value such as 11.5 cannot be
            ' stored in them. TAXAIRS, by contrast, is a Double and can hold it.
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "BIVitalicio"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' TipoCarreira and TipoVencEscaloes are Int32 values with no list of allowed values
            ' attached in this layout, so any integer, negative numbers included, is accepted.
            col.ColumnName = "TipoCarreira"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "AbonadoNestaEscola"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "TipoVencEscaloes"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "NumArquivo"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "SegundoVinculo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' CLPre, CL1Ciclo, CL2Ciclo, CL3Ciclo and CLSec are five Int32 columns with identical
            ' settings, added in that order. Each is a separate value, and none is summed from the
            ' others here.
            col.ColumnName = "CLPre"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "CL1Ciclo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "CL2Ciclo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "CL3Ciclo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "CLSec"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "TipoADSE"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "ApoioPre"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Apoio1Ciclo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Apoio2Ciclo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "Apoio3Ciclo"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "ApoioSec"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "InicioContrato"
            ' InicioContrato and TermoContrato are separate nullable dates. Nothing in this layout
            ' requires the second to follow the first, or to be set when the first is.
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "TermoContrato"
            col.DataType = DbType.DateTime
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "CodProvimentoME"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' IDNovaCategoriaME is an Int32 and VencBaseNovaCategoriaME, right after it, is a
            ' Double. Setting one leaves the other, and ID_Categoria, as they were.
            col.ColumnName = "IDNovaCategoriaME"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "VencBaseNovaCategoriaME"
            ' Double holds decimal fractions only approximately: 0.1 + 0.2 gives
            ' 0.30000000000000004. Round values read from this and the other Double columns before
            ' comparing or showing them.
            col.DataType = DbType.Double
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' TaxaSSAntiga and TaxaSS are separate Int32 columns. Writing TaxaSS leaves
            ' TaxaSSAntiga unchanged, because this layout copies nothing from one column to
            ' another.
            col.ColumnName = "TaxaSSAntiga"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "TipoIdentificacao_ME"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' NumeroIdentificacao_ME is 50-character text beside the Int32 TipoIdentificacao_ME. A
            ' value kept here keeps its leading zeros, unlike NUMERO_BI, which is a Double.
            col.ColumnName = "NumeroIdentificacao_ME"
            col.DataType = DbType.AnsiString
            col.MaxLength = 50
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            col.ColumnName = "VencimentoPOPH"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' CodigoNivelRemunPNDME is an Int32, so a value written with a leading zero, such as
            ' 05, is stored and read back as 5.
            col.ColumnName = "CodigoNivelRemunPNDME"
            col.DataType = DbType.Int32
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            col = New TableSchema.TableColumn(schema)
            ' ExportarMISI is the last column added, so it is the final entry of schema.Columns. A
            ' column added after this block would take the last place instead.
            col.ColumnName = "ExportarMISI"
            col.DataType = DbType.Boolean
            col.MaxLength = 0
            col.AutoIncrement = False
            col.IsNullable = True
            col.IsPrimaryKey = False
            col.IsForeignKey = False
            col.IsReadOnly = False
            schema.Columns.Add(col)

            ' BaseSchema is assigned only after every column has been added, so the layout handed
            ' to the base class is complete. It is then registered with the provider below, under
            ' the same table and provider names as at the top.
            BaseSchema = schema

            'Add this TableSchema to the Providers collection
            DataService.Providers("SubSonicProviderGestRec").AddSchema("Pessoal", schema)
        End If

    End Sub
#End Region

End Class
End Namespace
