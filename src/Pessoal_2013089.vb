Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' One-time schema and data step for the Pessoal database. It adds the accounting-plan columns and
''' then fills them with fixed account codes, in that order. It does nothing when the Versao table
''' already holds its version string.
''' </summary>
Friend Class Pessoal_2013089 : Inherits PessoalHelper : Implements IUpdateBD

#Region "Propriedades"
    ''' <summary>
    ''' Names the database this step belongs to. ChildRun and both fill methods also connect through
    ''' the Pessoal provider, so this property and those connection choices point at the same
    ''' database.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            ' Bd is a constant, and no code in this class reads it. The SQL calls below name the
            ' Pessoal provider on their own, so this value and those calls stay in step only
            ' because Pessoal is written in each place.
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property
    ''' <summary>
    ''' A fixed timestamp, so every run of this step reports the same value through IUpdateBD.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A new Date is built from literal parts on every read, so every caller gets an equal
            ' value. No DateTimeKind is passed, so the value's Kind is Unspecified and carries no
            ' time zone.
            Return New DateTime(2017, 1, 25, 10, 25, 00)
        End Get
    End Property
#End Region

#Region "Metodos"

    ''' <summary>
    ''' Entry point for IUpdateBD. It hands the school key to MotherRun from PessoalHelper, which is
    ''' expected to reach ChildRun through the override below.
    ''' </summary>
    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        ' The school key passes through unchanged. ChildRun receives it, but no code in this class
        ' reads it, so the columns and account codes written here are the same for every school
        ' key.
        Call MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The version guard runs first. Columns are created before any UPDATE touches them, and the
    ''' pay-item table is filled before the deduction table.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' sql holds only the version lookup. The two fill methods build their own batches in their
        ' own local variables, so nothing built here reaches them.
        Dim sql As String = ""
        ' Version() supplies the text compared with Ver, so this lookup and the version this step
        ' declares cannot drift apart. GROUP BY only collapses repeated rows for the same key; the
        ' check below needs only whether any row came back.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        ' Q returns the lookup as a DataTable, and only its row count is read. The version text is
        ' placed between single quotes instead of being passed as a parameter, so it must stay
        ' free of quote characters. '2013.089' has none.
        Dim dtVersao As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        ' Any matching Versao row ends the run before a column is added or a value is overwritten.
        ' Rerunning this step against an already upgraded database therefore changes nothing here.
        If dtVersao.Rows.Count > 0 Then Exit Sub

        ' The four new columns are VARCHAR(50) and nullable, and the last argument passes an empty
        ' string literal. Every account code written below is at most 13 characters, well inside
        ' the column size.
        CriaCampo("CentroCustos_POC", "Pessoal", "VARCHAR(50) NULL", "''")
        ' Each CriaCampo call names the column first and the table second. The two Descontos
        ' columns are created one after the other, and ColocaContasPOCDescontos sets both in every
        ' statement, so neither can be left out.
        CriaCampo("Classificacao_POC_D", "Descontos", "VARCHAR(50) NULL", "''")
        ' This pairs with the column above. A Descontos row's D and ND codes always come from the
        ' same UPDATE statement, so for each listed type both columns are filled together.
        CriaCampo("Classificacao_POC_ND", "Descontos", "VARCHAR(50) NULL", "''")
        ' TabelaRubricas gets a single column here, and the pay-item batch writes only that one.
        ' Every value it receives is a literal in the SQL text; nothing is copied from
        ' ClassificacaoEconomica into it.
        CriaCampo("Classificacao_POC", "TabelaRubricas", "VARCHAR(50) NULL", "''")
        ' The Classificacao_POC column must already exist on TabelaRubricas when this batch runs,
        ' because the statements name it directly.
        Call ColocaContasPOCRubricas()
        ' Classificacao_POC_D and Classificacao_POC_ND must already exist on Descontos for the
        ' same reason.
        Call ColocaContasPOCDescontos()
    End Sub

    ''' <summary>
    ''' Maps each pay item's budget classification (ClassificacaoEconomica) to a ledger account in
    ''' Classificacao_POC. All statements are joined with "; " into one string and sent in a single
    ''' call. Rows whose classification appears in no WHERE clause are not touched by this batch.
    ''' </summary>
    Private Sub ColocaContasPOCRubricas()
        ' Matching is by exact string, including the space after the six-digit group. Most
        ' statements accept two spellings of the same item through OR, and both get the same
        ' account. A value with different spacing or case-sensitive differences under the column's
        ' collation would not match.
        Dim sql As String = "UPDATE TabelaRubricas Set Classificacao_POC = '252111103111' WHERE ClassificacaoEconomica = '010103 A0A0' OR ClassificacaoEconomica = '010103 A0A9'; "
        ' A row with '010103 A0B0' or '010103 A0B9' matches only this statement in the block, not
        ' the one above, because the whole string is compared. Its code differs from the A-variant
        ' code above only in the tenth character, 2 instead of 1.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111103211' WHERE ClassificacaoEconomica = '010103 A0B0' OR ClassificacaoEconomica = '010103 A0B9'; "
        ' Every statement in this block writes a code that starts with '252111'. The three later
        ' blocks repeat the same WHERE clauses and keep the rest of each code, changing only the
        ' first six characters to '252211', then '252221', then '252911'.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111104111' WHERE ClassificacaoEconomica = '010104 A0A0' OR ClassificacaoEconomica = '010104 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111104211' WHERE ClassificacaoEconomica = '010104 A0B0' OR ClassificacaoEconomica = '010104 A0B9'; "
        ' This is the only statement for '010105', and it covers only the A variants. A row
        ' holding '010105 A0B0' matches no statement in the whole batch and keeps whatever value
        ' the column already had.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111105111' WHERE ClassificacaoEconomica = '010105 A0A0' OR ClassificacaoEconomica = '010105 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111106111' WHERE ClassificacaoEconomica = '010106 A0A0' OR ClassificacaoEconomica = '010106 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111106211' WHERE ClassificacaoEconomica = '010106 A0B0' OR ClassificacaoEconomica = '010106 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111108111' WHERE ClassificacaoEconomica = '010108 A0A0' OR ClassificacaoEconomica = '010108 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111108211' WHERE ClassificacaoEconomica = '010108 A0B0' OR ClassificacaoEconomica = '010108 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111109111' WHERE ClassificacaoEconomica = '010109 A0A0' OR ClassificacaoEconomica = '010109 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111109211' WHERE ClassificacaoEconomica = '010109 A0B0' OR ClassificacaoEconomica = '010109 A0B9'; "
        ' '010110' here and '010112' two lines down have only A-variant statements, so their B
        ' spellings are untouched by every block.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111110111' WHERE ClassificacaoEconomica = '010110 A0A0' OR ClassificacaoEconomica = '010110 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111112111' WHERE ClassificacaoEconomica = '010112 A0A0' OR ClassificacaoEconomica = '010112 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111113111' WHERE ClassificacaoEconomica = '010113 A0A0' OR ClassificacaoEconomica = '010113 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111113211' WHERE ClassificacaoEconomica = '010113 A0B0' OR ClassificacaoEconomica = '010113 A0B9'; "
        ' The four '010114' statements split SF from SN spellings as well as A from B. SN rows get
        ' codes with '115' where SF rows have '114', so the middle digits of a code do not always
        ' repeat the six-digit group.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111114111' WHERE ClassificacaoEconomica = '010114 SFA0' OR ClassificacaoEconomica = '010114 SFA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111114211' WHERE ClassificacaoEconomica = '010114 SFB0' OR ClassificacaoEconomica = '010114 SFB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111115111' WHERE ClassificacaoEconomica = '010114 SNA0' OR ClassificacaoEconomica = '010114 SNA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111115211' WHERE ClassificacaoEconomica = '010114 SNB0' OR ClassificacaoEconomica = '010114 SNB9'; "
        ' From here on several groups use 'A000' and 'A009', or 'B000' and 'B009', instead of the
        ' 'A0A0' form above. Because matching is exact, a row holding '010202 A0A0' would not be
        ' caught by this statement.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111202111' WHERE ClassificacaoEconomica = '010202 A000' OR ClassificacaoEconomica = '010202 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111202211' WHERE ClassificacaoEconomica = '010202 B000' OR ClassificacaoEconomica = '010202 B009'; "
        ' '010205' here and '010210' on the next line appear only with B spellings. Their A
        ' spellings match nothing in the batch.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111205211' WHERE ClassificacaoEconomica = '010205 B000' OR ClassificacaoEconomica = '010205 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111210211' WHERE ClassificacaoEconomica = '010210 B000' OR ClassificacaoEconomica = '010210 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111212111' WHERE ClassificacaoEconomica = '010212 A0A0' OR ClassificacaoEconomica = '010212 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111212211' WHERE ClassificacaoEconomica = '010212 A0B0' OR ClassificacaoEconomica = '010212 A0B9'; "
        ' This is the only statement for '010213', and it lists just 'PDB0' and 'PDB9'. Any other
        ' suffix under that group is left untouched by the batch.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111213211' WHERE ClassificacaoEconomica = '010213 PDB0' OR ClassificacaoEconomica = '010213 PDB9'; "
        ' The second condition, '010214 A009', also appears in the next statement. The two run in
        ' order, so a row with that value first gets '252111214111' here and then '252111214211'
        ' from the next line. The later statement decides the value.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111214111' WHERE ClassificacaoEconomica = '010214 A0A1' OR ClassificacaoEconomica = '010214 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111214211' WHERE ClassificacaoEconomica = '010214 A0A2' OR ClassificacaoEconomica = '010214 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111214311' WHERE ClassificacaoEconomica = '010214 B000' OR ClassificacaoEconomica = '010214 B009'; "
        ' '010301' goes back to the 'A0A0' and 'A0B0' spelling. Each group keeps its own spelling
        ' rule, so a new statement has to copy the exact pair used for its group.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111301111' WHERE ClassificacaoEconomica = '010301 A0A0' OR ClassificacaoEconomica = '010301 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111301211' WHERE ClassificacaoEconomica = '010301 A0B0' OR ClassificacaoEconomica = '010301 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111303111' WHERE ClassificacaoEconomica = '010303 A000' OR ClassificacaoEconomica = '010303 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111303211' WHERE ClassificacaoEconomica = '010303 B000' OR ClassificacaoEconomica = '010303 B009'; "
        ' This code and the next are 13 characters, one more than the codes around them, and they
        ' cover the C spellings of '010303'. The three '010303' statements give A, B and C rows
        ' three different accounts.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2521113033111' WHERE ClassificacaoEconomica = '010303 C0A0' OR ClassificacaoEconomica = '010303 C0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2521113033211' WHERE ClassificacaoEconomica = '010303 C0B0' OR ClassificacaoEconomica = '010303 C0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111304111' WHERE ClassificacaoEconomica = '010304 A000' OR ClassificacaoEconomica = '010304 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111304211' WHERE ClassificacaoEconomica = '010304 B000' OR ClassificacaoEconomica = '010304 B009'; "
        ' The '010305' statements pair spellings that do not share a letter, such as 'A0BA' with
        ' 'A0D9'. Read each pair as written; it cannot be worked out from the group's pattern.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111305111' WHERE ClassificacaoEconomica = '010305 A0BA' OR ClassificacaoEconomica = '010305 A0D9'; "
        ' '010305 A0BB' is listed here and again in the next statement. The next one runs later,
        ' so within this block such a row ends with '252111305311', not with this line's
        ' '252111305211'.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111305211' WHERE ClassificacaoEconomica = '010305 A0BB' OR ClassificacaoEconomica = '010305 A0E9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111305311' WHERE ClassificacaoEconomica = '010305 A0BB' OR ClassificacaoEconomica = '010305 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111305411' WHERE ClassificacaoEconomica = '010305 A0AB' OR ClassificacaoEconomica = '010305 A0F9'; "
        ' '010306' here and '010308' and '010309' below use the 'A000' and 'B000' spelling, like
        ' '010303' and '010304' above.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111306111' WHERE ClassificacaoEconomica = '010306 A000' OR ClassificacaoEconomica = '010306 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111306211' WHERE ClassificacaoEconomica = '010306 B000' OR ClassificacaoEconomica = '010306 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111308111' WHERE ClassificacaoEconomica = '010308 A000' OR ClassificacaoEconomica = '010308 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111308211' WHERE ClassificacaoEconomica = '010308 B000' OR ClassificacaoEconomica = '010308 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111309111' WHERE ClassificacaoEconomica = '010309 A000' OR ClassificacaoEconomica = '010309 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111309211' WHERE ClassificacaoEconomica = '010309 B000' OR ClassificacaoEconomica = '010309 B009'; "
        ' '010310' has eight statements in each block. They are split by the SD, P0, D0 and AC
        ' spellings and by A and B, and each of the eight gets its own account.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111310111' WHERE ClassificacaoEconomica = '010310 SDA0' OR ClassificacaoEconomica = '010310 SDA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111310211' WHERE ClassificacaoEconomica = '010310 SDB0' OR ClassificacaoEconomica = '010310 SDB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111310311' WHERE ClassificacaoEconomica = '010310 P0A0' OR ClassificacaoEconomica = '010310 P0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111310411' WHERE ClassificacaoEconomica = '010310 P0B0' OR ClassificacaoEconomica = '010310 P0B9'; "
        ' The D0 spellings get 13-character codes, like the C spellings of '010303'. These two
        ' groups hold all the 13-character codes in the batch.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2521113105111' WHERE ClassificacaoEconomica = '010310 D0A0' OR ClassificacaoEconomica = '010310 D0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2521113105211' WHERE ClassificacaoEconomica = '010310 D0B0' OR ClassificacaoEconomica = '010310 D0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111310611' WHERE ClassificacaoEconomica = '010310 ACA0' OR ClassificacaoEconomica = '010310 ACA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111310711' WHERE ClassificacaoEconomica = '010310 ACB0' OR ClassificacaoEconomica = '010310 ACB9'; "
        ' This is the only statement outside the '0101' to '0103' groups, because its
        ' classification starts with '04'. Like every other statement in this block, its value is
        ' replaced by the later blocks.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252111802211' WHERE ClassificacaoEconomica = '040802 B0B0' OR ClassificacaoEconomica = '040802 B0B9'; "
        ' This block repeats the WHERE conditions of the block above with a different account
        ' prefix. Because the statements run in order, every row matched above is set again here,
        ' and the value from this block replaces the earlier one.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211103111' WHERE ClassificacaoEconomica = '010103 A0A0' OR ClassificacaoEconomica = '010103 A0A9'; "
        ' Example: a row with '010103 A0B0' holds '252111103211' after the first block and
        ' '252211103211' after this statement. The two blocks that follow change it again.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211103211' WHERE ClassificacaoEconomica = '010103 A0B0' OR ClassificacaoEconomica = '010103 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211104111' WHERE ClassificacaoEconomica = '010104 A0A0' OR ClassificacaoEconomica = '010104 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211104211' WHERE ClassificacaoEconomica = '010104 A0B0' OR ClassificacaoEconomica = '010104 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211105111' WHERE ClassificacaoEconomica = '010105 A0A0' OR ClassificacaoEconomica = '010105 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211106111' WHERE ClassificacaoEconomica = '010106 A0A0' OR ClassificacaoEconomica = '010106 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211106211' WHERE ClassificacaoEconomica = '010106 A0B0' OR ClassificacaoEconomica = '010106 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211108111' WHERE ClassificacaoEconomica = '010108 A0A0' OR ClassificacaoEconomica = '010108 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211108211' WHERE ClassificacaoEconomica = '010108 A0B0' OR ClassificacaoEconomica = '010108 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211109111' WHERE ClassificacaoEconomica = '010109 A0A0' OR ClassificacaoEconomica = '010109 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211109211' WHERE ClassificacaoEconomica = '010109 A0B0' OR ClassificacaoEconomica = '010109 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211110111' WHERE ClassificacaoEconomica = '010110 A0A0' OR ClassificacaoEconomica = '010110 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211112111' WHERE ClassificacaoEconomica = '010112 A0A0' OR ClassificacaoEconomica = '010112 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211113111' WHERE ClassificacaoEconomica = '010113 A0A0' OR ClassificacaoEconomica = '010113 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211113211' WHERE ClassificacaoEconomica = '010113 A0B0' OR ClassificacaoEconomica = '010113 A0B9'; "
        ' These SF and SN statements keep the '114' and '115' split from the first block. Only the
        ' first six characters of each code differ.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211114111' WHERE ClassificacaoEconomica = '010114 SFA0' OR ClassificacaoEconomica = '010114 SFA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211114211' WHERE ClassificacaoEconomica = '010114 SFB0' OR ClassificacaoEconomica = '010114 SFB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211115111' WHERE ClassificacaoEconomica = '010114 SNA0' OR ClassificacaoEconomica = '010114 SNA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211115211' WHERE ClassificacaoEconomica = '010114 SNB0' OR ClassificacaoEconomica = '010114 SNB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211202111' WHERE ClassificacaoEconomica = '010202 A000' OR ClassificacaoEconomica = '010202 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211202211' WHERE ClassificacaoEconomica = '010202 B000' OR ClassificacaoEconomica = '010202 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211205211' WHERE ClassificacaoEconomica = '010205 B000' OR ClassificacaoEconomica = '010205 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211210211' WHERE ClassificacaoEconomica = '010210 B000' OR ClassificacaoEconomica = '010210 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211212111' WHERE ClassificacaoEconomica = '010212 A0A0' OR ClassificacaoEconomica = '010212 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211212211' WHERE ClassificacaoEconomica = '010212 A0B0' OR ClassificacaoEconomica = '010212 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211213211' WHERE ClassificacaoEconomica = '010213 PDB0' OR ClassificacaoEconomica = '010213 PDB9'; "
        ' As in the first block, '010214 A009' matches both this statement and the next one. After
        ' both have run, such a row holds '252211214211'.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211214111' WHERE ClassificacaoEconomica = '010214 A0A1' OR ClassificacaoEconomica = '010214 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211214211' WHERE ClassificacaoEconomica = '010214 A0A2' OR ClassificacaoEconomica = '010214 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211214311' WHERE ClassificacaoEconomica = '010214 B000' OR ClassificacaoEconomica = '010214 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211301111' WHERE ClassificacaoEconomica = '010301 A0A0' OR ClassificacaoEconomica = '010301 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211301211' WHERE ClassificacaoEconomica = '010301 A0B0' OR ClassificacaoEconomica = '010301 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211303111' WHERE ClassificacaoEconomica = '010303 A000' OR ClassificacaoEconomica = '010303 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211303211' WHERE ClassificacaoEconomica = '010303 B000' OR ClassificacaoEconomica = '010303 B009'; "
        ' The 13-character codes keep their length in this block too. Only the leading six
        ' characters change.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2522113033111' WHERE ClassificacaoEconomica = '010303 C0A0' OR ClassificacaoEconomica = '010303 C0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2522113033211' WHERE ClassificacaoEconomica = '010303 C0B0' OR ClassificacaoEconomica = '010303 C0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211304111' WHERE ClassificacaoEconomica = '010304 A000' OR ClassificacaoEconomica = '010304 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211304211' WHERE ClassificacaoEconomica = '010304 B000' OR ClassificacaoEconomica = '010304 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211305111' WHERE ClassificacaoEconomica = '010305 A0BA' OR ClassificacaoEconomica = '010305 A0D9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211305211' WHERE ClassificacaoEconomica = '010305 A0BB' OR ClassificacaoEconomica = '010305 A0E9'; "
        ' '010305 A0BB' matches here and on the line above. This later statement leaves
        ' '252211305311' in such rows until the next block runs.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211305311' WHERE ClassificacaoEconomica = '010305 A0BB' OR ClassificacaoEconomica = '010305 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211305411' WHERE ClassificacaoEconomica = '010305 A0AB' OR ClassificacaoEconomica = '010305 A0F9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211306111' WHERE ClassificacaoEconomica = '010306 A000' OR ClassificacaoEconomica = '010306 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211306211' WHERE ClassificacaoEconomica = '010306 B000' OR ClassificacaoEconomica = '010306 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211308111' WHERE ClassificacaoEconomica = '010308 A000' OR ClassificacaoEconomica = '010308 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211308211' WHERE ClassificacaoEconomica = '010308 B000' OR ClassificacaoEconomica = '010308 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211309111' WHERE ClassificacaoEconomica = '010309 A000' OR ClassificacaoEconomica = '010309 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211309211' WHERE ClassificacaoEconomica = '010309 B000' OR ClassificacaoEconomica = '010309 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211310111' WHERE ClassificacaoEconomica = '010310 SDA0' OR ClassificacaoEconomica = '010310 SDA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211310211' WHERE ClassificacaoEconomica = '010310 SDB0' OR ClassificacaoEconomica = '010310 SDB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211310311' WHERE ClassificacaoEconomica = '010310 P0A0' OR ClassificacaoEconomica = '010310 P0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211310411' WHERE ClassificacaoEconomica = '010310 P0B0' OR ClassificacaoEconomica = '010310 P0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2522113105111' WHERE ClassificacaoEconomica = '010310 D0A0' OR ClassificacaoEconomica = '010310 D0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2522113105211' WHERE ClassificacaoEconomica = '010310 D0B0' OR ClassificacaoEconomica = '010310 D0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211310611' WHERE ClassificacaoEconomica = '010310 ACA0' OR ClassificacaoEconomica = '010310 ACA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211310711' WHERE ClassificacaoEconomica = '010310 ACB0' OR ClassificacaoEconomica = '010310 ACB9'; "
        ' The block ends with the '040802' statement, as the first block does. The two blocks list
        ' their conditions in the same order, line for line.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252211802211' WHERE ClassificacaoEconomica = '040802 B0B0' OR ClassificacaoEconomica = '040802 B0B9'; "
        ' Same conditions again with another prefix. As with the block before it, this value
        ' replaces whatever the earlier blocks wrote for the same rows.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221103111' WHERE ClassificacaoEconomica = '010103 A0A0' OR ClassificacaoEconomica = '010103 A0A9'; "
        ' A row with '010103 A0B0' moves from '252211103211' to '252221103211' here. The WHERE
        ' clauses repeat the earlier blocks line for line and no statement changes
        ' ClassificacaoEconomica, so this block sets no row that was not already set twice before.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221103211' WHERE ClassificacaoEconomica = '010103 A0B0' OR ClassificacaoEconomica = '010103 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221104111' WHERE ClassificacaoEconomica = '010104 A0A0' OR ClassificacaoEconomica = '010104 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221104211' WHERE ClassificacaoEconomica = '010104 A0B0' OR ClassificacaoEconomica = '010104 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221105111' WHERE ClassificacaoEconomica = '010105 A0A0' OR ClassificacaoEconomica = '010105 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221106111' WHERE ClassificacaoEconomica = '010106 A0A0' OR ClassificacaoEconomica = '010106 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221106211' WHERE ClassificacaoEconomica = '010106 A0B0' OR ClassificacaoEconomica = '010106 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221108111' WHERE ClassificacaoEconomica = '010108 A0A0' OR ClassificacaoEconomica = '010108 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221108211' WHERE ClassificacaoEconomica = '010108 A0B0' OR ClassificacaoEconomica = '010108 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221109111' WHERE ClassificacaoEconomica = '010109 A0A0' OR ClassificacaoEconomica = '010109 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221109211' WHERE ClassificacaoEconomica = '010109 A0B0' OR ClassificacaoEconomica = '010109 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221110111' WHERE ClassificacaoEconomica = '010110 A0A0' OR ClassificacaoEconomica = '010110 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221112111' WHERE ClassificacaoEconomica = '010112 A0A0' OR ClassificacaoEconomica = '010112 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221113111' WHERE ClassificacaoEconomica = '010113 A0A0' OR ClassificacaoEconomica = '010113 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221113211' WHERE ClassificacaoEconomica = '010113 A0B0' OR ClassificacaoEconomica = '010113 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221114111' WHERE ClassificacaoEconomica = '010114 SFA0' OR ClassificacaoEconomica = '010114 SFA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221114211' WHERE ClassificacaoEconomica = '010114 SFB0' OR ClassificacaoEconomica = '010114 SFB9'; "
        ' '010114 SNA0' and 'SNA9' rows take '252221115111' here. The '115' middle part is the
        ' same as in the first two blocks.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221115111' WHERE ClassificacaoEconomica = '010114 SNA0' OR ClassificacaoEconomica = '010114 SNA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221115211' WHERE ClassificacaoEconomica = '010114 SNB0' OR ClassificacaoEconomica = '010114 SNB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221202111' WHERE ClassificacaoEconomica = '010202 A000' OR ClassificacaoEconomica = '010202 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221202211' WHERE ClassificacaoEconomica = '010202 B000' OR ClassificacaoEconomica = '010202 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221205211' WHERE ClassificacaoEconomica = '010205 B000' OR ClassificacaoEconomica = '010205 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221210211' WHERE ClassificacaoEconomica = '010210 B000' OR ClassificacaoEconomica = '010210 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221212111' WHERE ClassificacaoEconomica = '010212 A0A0' OR ClassificacaoEconomica = '010212 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221212211' WHERE ClassificacaoEconomica = '010212 A0B0' OR ClassificacaoEconomica = '010212 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221213211' WHERE ClassificacaoEconomica = '010213 PDB0' OR ClassificacaoEconomica = '010213 PDB9'; "
        ' '010214 A009' rows again end this block with the code from the next statement,
        ' '252221214211'.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221214111' WHERE ClassificacaoEconomica = '010214 A0A1' OR ClassificacaoEconomica = '010214 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221214211' WHERE ClassificacaoEconomica = '010214 A0A2' OR ClassificacaoEconomica = '010214 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221214311' WHERE ClassificacaoEconomica = '010214 B000' OR ClassificacaoEconomica = '010214 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221301111' WHERE ClassificacaoEconomica = '010301 A0A0' OR ClassificacaoEconomica = '010301 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221301211' WHERE ClassificacaoEconomica = '010301 A0B0' OR ClassificacaoEconomica = '010301 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221303111' WHERE ClassificacaoEconomica = '010303 A000' OR ClassificacaoEconomica = '010303 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221303211' WHERE ClassificacaoEconomica = '010303 B000' OR ClassificacaoEconomica = '010303 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2522213033111' WHERE ClassificacaoEconomica = '010303 C0A0' OR ClassificacaoEconomica = '010303 C0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2522213033211' WHERE ClassificacaoEconomica = '010303 C0B0' OR ClassificacaoEconomica = '010303 C0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221304111' WHERE ClassificacaoEconomica = '010304 A000' OR ClassificacaoEconomica = '010304 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221304211' WHERE ClassificacaoEconomica = '010304 B000' OR ClassificacaoEconomica = '010304 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221305111' WHERE ClassificacaoEconomica = '010305 A0BA' OR ClassificacaoEconomica = '010305 A0D9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221305211' WHERE ClassificacaoEconomica = '010305 A0BB' OR ClassificacaoEconomica = '010305 A0E9'; "
        ' Rows holding '010305 A0BB' or '010305 A0A9' end this block with '252221305311'. The A0BB
        ' rows had just been given '252221305211' by the line above.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221305311' WHERE ClassificacaoEconomica = '010305 A0BB' OR ClassificacaoEconomica = '010305 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221305411' WHERE ClassificacaoEconomica = '010305 A0AB' OR ClassificacaoEconomica = '010305 A0F9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221306111' WHERE ClassificacaoEconomica = '010306 A000' OR ClassificacaoEconomica = '010306 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221306211' WHERE ClassificacaoEconomica = '010306 B000' OR ClassificacaoEconomica = '010306 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221308111' WHERE ClassificacaoEconomica = '010308 A000' OR ClassificacaoEconomica = '010308 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221308211' WHERE ClassificacaoEconomica = '010308 B000' OR ClassificacaoEconomica = '010308 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221309111' WHERE ClassificacaoEconomica = '010309 A000' OR ClassificacaoEconomica = '010309 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221309211' WHERE ClassificacaoEconomica = '010309 B000' OR ClassificacaoEconomica = '010309 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221310111' WHERE ClassificacaoEconomica = '010310 SDA0' OR ClassificacaoEconomica = '010310 SDA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221310211' WHERE ClassificacaoEconomica = '010310 SDB0' OR ClassificacaoEconomica = '010310 SDB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221310311' WHERE ClassificacaoEconomica = '010310 P0A0' OR ClassificacaoEconomica = '010310 P0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221310411' WHERE ClassificacaoEconomica = '010310 P0B0' OR ClassificacaoEconomica = '010310 P0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2522213105111' WHERE ClassificacaoEconomica = '010310 D0A0' OR ClassificacaoEconomica = '010310 D0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2522213105211' WHERE ClassificacaoEconomica = '010310 D0B0' OR ClassificacaoEconomica = '010310 D0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221310611' WHERE ClassificacaoEconomica = '010310 ACA0' OR ClassificacaoEconomica = '010310 ACA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221310711' WHERE ClassificacaoEconomica = '010310 ACB0' OR ClassificacaoEconomica = '010310 ACB9'; "
        ' This is the last statement of the third block. The fourth block starts again from
        ' '010103'.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252221802211' WHERE ClassificacaoEconomica = '040802 B0B0' OR ClassificacaoEconomica = '040802 B0B9'; "
        ' This is the last block, and the only one not followed by a repeat of its conditions. For
        ' any classification listed here, its code is the value left in Classificacao_POC.
        ' Example: a row with '010104 A0B9' first gets '252111104211' from the first block and
        ' ends with '252911104211' from this one.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911103111' WHERE ClassificacaoEconomica = '010103 A0A0' OR ClassificacaoEconomica = '010103 A0A9'; "
        ' Rows with '010103 A0B0' or 'A0B9' finish here with '252911103211', the value left after
        ' the whole batch.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911103211' WHERE ClassificacaoEconomica = '010103 A0B0' OR ClassificacaoEconomica = '010103 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911104111' WHERE ClassificacaoEconomica = '010104 A0A0' OR ClassificacaoEconomica = '010104 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911104211' WHERE ClassificacaoEconomica = '010104 A0B0' OR ClassificacaoEconomica = '010104 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911105111' WHERE ClassificacaoEconomica = '010105 A0A0' OR ClassificacaoEconomica = '010105 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911106111' WHERE ClassificacaoEconomica = '010106 A0A0' OR ClassificacaoEconomica = '010106 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911106211' WHERE ClassificacaoEconomica = '010106 A0B0' OR ClassificacaoEconomica = '010106 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911108111' WHERE ClassificacaoEconomica = '010108 A0A0' OR ClassificacaoEconomica = '010108 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911108211' WHERE ClassificacaoEconomica = '010108 A0B0' OR ClassificacaoEconomica = '010108 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911109111' WHERE ClassificacaoEconomica = '010109 A0A0' OR ClassificacaoEconomica = '010109 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911109211' WHERE ClassificacaoEconomica = '010109 A0B0' OR ClassificacaoEconomica = '010109 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911110111' WHERE ClassificacaoEconomica = '010110 A0A0' OR ClassificacaoEconomica = '010110 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911112111' WHERE ClassificacaoEconomica = '010112 A0A0' OR ClassificacaoEconomica = '010112 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911113111' WHERE ClassificacaoEconomica = '010113 A0A0' OR ClassificacaoEconomica = '010113 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911113211' WHERE ClassificacaoEconomica = '010113 A0B0' OR ClassificacaoEconomica = '010113 A0B9'; "
        ' The SF and SN rows of '010114' finish with '252911114111', '252911114211',
        ' '252911115111' and '252911115211', from this line and the three after it.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911114111' WHERE ClassificacaoEconomica = '010114 SFA0' OR ClassificacaoEconomica = '010114 SFA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911114211' WHERE ClassificacaoEconomica = '010114 SFB0' OR ClassificacaoEconomica = '010114 SFB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911115111' WHERE ClassificacaoEconomica = '010114 SNA0' OR ClassificacaoEconomica = '010114 SNA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911115211' WHERE ClassificacaoEconomica = '010114 SNB0' OR ClassificacaoEconomica = '010114 SNB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911202111' WHERE ClassificacaoEconomica = '010202 A000' OR ClassificacaoEconomica = '010202 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911202211' WHERE ClassificacaoEconomica = '010202 B000' OR ClassificacaoEconomica = '010202 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911205211' WHERE ClassificacaoEconomica = '010205 B000' OR ClassificacaoEconomica = '010205 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911210211' WHERE ClassificacaoEconomica = '010210 B000' OR ClassificacaoEconomica = '010210 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911212111' WHERE ClassificacaoEconomica = '010212 A0A0' OR ClassificacaoEconomica = '010212 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911212211' WHERE ClassificacaoEconomica = '010212 A0B0' OR ClassificacaoEconomica = '010212 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911213211' WHERE ClassificacaoEconomica = '010213 PDB0' OR ClassificacaoEconomica = '010213 PDB9'; "
        ' '010214 A009' is named here and on the next line, the last two statements in the batch
        ' to name it. Such a row finishes with '252911214211', while an 'A0A1' row finishes with
        ' this line's '252911214111'.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911214111' WHERE ClassificacaoEconomica = '010214 A0A1' OR ClassificacaoEconomica = '010214 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911214211' WHERE ClassificacaoEconomica = '010214 A0A2' OR ClassificacaoEconomica = '010214 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911214311' WHERE ClassificacaoEconomica = '010214 B000' OR ClassificacaoEconomica = '010214 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911301111' WHERE ClassificacaoEconomica = '010301 A0A0' OR ClassificacaoEconomica = '010301 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911301211' WHERE ClassificacaoEconomica = '010301 A0B0' OR ClassificacaoEconomica = '010301 A0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911303111' WHERE ClassificacaoEconomica = '010303 A000' OR ClassificacaoEconomica = '010303 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911303211' WHERE ClassificacaoEconomica = '010303 B000' OR ClassificacaoEconomica = '010303 B009'; "
        ' The C spellings of '010303' finish with this 13-character code and the next line's
        ' '2529113033211'.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2529113033111' WHERE ClassificacaoEconomica = '010303 C0A0' OR ClassificacaoEconomica = '010303 C0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2529113033211' WHERE ClassificacaoEconomica = '010303 C0B0' OR ClassificacaoEconomica = '010303 C0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911304111' WHERE ClassificacaoEconomica = '010304 A000' OR ClassificacaoEconomica = '010304 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911304211' WHERE ClassificacaoEconomica = '010304 B000' OR ClassificacaoEconomica = '010304 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911305111' WHERE ClassificacaoEconomica = '010305 A0BA' OR ClassificacaoEconomica = '010305 A0D9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911305211' WHERE ClassificacaoEconomica = '010305 A0BB' OR ClassificacaoEconomica = '010305 A0E9'; "
        ' This is the last statement that names '010305 A0BB', so rows with that value finish with
        ' '252911305311'. Rows with '010305 A0A9' finish with the same code.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911305311' WHERE ClassificacaoEconomica = '010305 A0BB' OR ClassificacaoEconomica = '010305 A0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911305411' WHERE ClassificacaoEconomica = '010305 A0AB' OR ClassificacaoEconomica = '010305 A0F9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911306111' WHERE ClassificacaoEconomica = '010306 A000' OR ClassificacaoEconomica = '010306 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911306211' WHERE ClassificacaoEconomica = '010306 B000' OR ClassificacaoEconomica = '010306 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911308111' WHERE ClassificacaoEconomica = '010308 A000' OR ClassificacaoEconomica = '010308 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911308211' WHERE ClassificacaoEconomica = '010308 B000' OR ClassificacaoEconomica = '010308 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911309111' WHERE ClassificacaoEconomica = '010309 A000' OR ClassificacaoEconomica = '010309 A009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911309211' WHERE ClassificacaoEconomica = '010309 B000' OR ClassificacaoEconomica = '010309 B009'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911310111' WHERE ClassificacaoEconomica = '010310 SDA0' OR ClassificacaoEconomica = '010310 SDA9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911310211' WHERE ClassificacaoEconomica = '010310 SDB0' OR ClassificacaoEconomica = '010310 SDB9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911310311' WHERE ClassificacaoEconomica = '010310 P0A0' OR ClassificacaoEconomica = '010310 P0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911310411' WHERE ClassificacaoEconomica = '010310 P0B0' OR ClassificacaoEconomica = '010310 P0B9'; "
        ' The D0 spellings of '010310' finish with 13-character codes: '2529113105111' for A and
        ' '2529113105211' for B.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2529113105111' WHERE ClassificacaoEconomica = '010310 D0A0' OR ClassificacaoEconomica = '010310 D0A9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '2529113105211' WHERE ClassificacaoEconomica = '010310 D0B0' OR ClassificacaoEconomica = '010310 D0B9'; "
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911310611' WHERE ClassificacaoEconomica = '010310 ACA0' OR ClassificacaoEconomica = '010310 ACA9'; "
        ' Counting the final statement below, each of the four blocks has 56 statements, so one
        ' string carries 224 UPDATEs. A condition added to only one block gives that block's code
        ' as the final value only if no later block names it.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911310711' WHERE ClassificacaoEconomica = '010310 ACB0' OR ClassificacaoEconomica = '010310 ACB9'; "
        ' The final statement has no trailing "; ", which is why the joined batch ends cleanly.
        ' Any statement added after it needs a separator added to this line first.
        sql &= "UPDATE TabelaRubricas Set Classificacao_POC = '252911802211' WHERE ClassificacaoEconomica = '040802 B0B0' OR ClassificacaoEconomica = '040802 B0B9' "
        ' The whole multi-statement batch goes out in one X call on the Pessoal provider with no
        ' parameters. Every value is a literal inside the SQL text.
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' Sets, for each deduction type, the pair of ledger accounts stored in Classificacao_POC_D and
    ''' Classificacao_POC_ND. Each TipoDesconto value appears in exactly one statement, so the order
    ''' among these statements does not change the result. Deduction types not listed here are not
    ''' touched by this batch.
    ''' </summary>
    Private Sub ColocaContasPOCDescontos()
        ' Types 3 and 33 receive the same pair. Other groups also share a pair: 5 and 555, 12 and
        ' 80, and 8, 13, 11, 55, 45, 60, 18 and 70. A new type that should follow one of these
        ' groups needs its own statement with the same codes.
        Dim sql As String = "UPDATE Descontos Set Classificacao_POC_D = '245121111', Classificacao_POC_ND = '245121112' WHERE TipoDesconto = 3; "
        ' Type 33 gets exactly the codes that type 3 got above. Changing one of these pairs
        ' without the other splits the group.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '245121111', Classificacao_POC_ND = '245121112' WHERE TipoDesconto = 33; "
        ' Type 4 has a pair of its own that no other type shares.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '245221111', Classificacao_POC_ND = '245221112' WHERE TipoDesconto = 4; "
        ' Types 5 and 555 use six-character codes, shorter than the nine-character codes for types
        ' 3, 4 and 12.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '242111', Classificacao_POC_ND = '242112' WHERE TipoDesconto = 5; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '242111', Classificacao_POC_ND = '242112' WHERE TipoDesconto = 555; "
        ' Type 12's pair is written again for type 80 in the last statement of the batch, far from
        ' this line, so both need changing together.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '245321111', Classificacao_POC_ND = '245321112' WHERE TipoDesconto = 12; "
        ' Codes here are shorter than the pay-item accounts, from four to nine characters. The
        ' column is VARCHAR, so their length is kept exactly as written.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '26311', Classificacao_POC_ND = '26312' WHERE TipoDesconto = 2; "
        ' Wherever the two codes of a pair differ, they differ only in the last character: 1 for
        ' Classificacao_POC_D and 2 for Classificacao_POC_ND. Type 1 follows this rule, like type
        ' 2 above.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263951', Classificacao_POC_ND = '263952' WHERE TipoDesconto = 1; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263941', Classificacao_POC_ND = '263942' WHERE TipoDesconto = 6; "
        ' Types 1, 6, 7 and 9 each get a six-character pair of their own. Only the fifth character
        ' tells them apart: 5, 4, 3 and 2.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263931', Classificacao_POC_ND = '263932' WHERE TipoDesconto = 7; "
        ' '263991' and '263992' form the most shared pair in this batch. Types 8, 70, 13, 11, 55,
        ' 45, 60 and 18 all use it.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263991', Classificacao_POC_ND = '263992' WHERE TipoDesconto = 8; "
        ' Type 70 sits between types 8 and 9, not in numeric order. The statements are not sorted,
        ' so search the whole batch before adding a type: a second statement for the same type
        ' would win because it runs later.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263991', Classificacao_POC_ND = '263992' WHERE TipoDesconto = 70; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263921', Classificacao_POC_ND = '263922' WHERE TipoDesconto = 9; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263991', Classificacao_POC_ND = '263992' WHERE TipoDesconto = 13; "
        ' For this type both columns hold the same code. Types 14, 15, 16 and 17 below follow the
        ' same rule, so code reading these columns cannot count on the D and ND values being
        ' different.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '2462', Classificacao_POC_ND = '2462' WHERE TipoDesconto = 10; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263991', Classificacao_POC_ND = '263992' WHERE TipoDesconto = 11; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263991', Classificacao_POC_ND = '263992' WHERE TipoDesconto = 55; "
        ' Type 40 stores '263991' in both columns, while the types around it store '263992' as the
        ' ND code. It is therefore not part of the 263991/263992 group.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263991', Classificacao_POC_ND = '263991' WHERE TipoDesconto = 40; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263991', Classificacao_POC_ND = '263992' WHERE TipoDesconto = 45; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263991', Classificacao_POC_ND = '263992' WHERE TipoDesconto = 60; "
        ' Types 14, 16 and 17 all get '245422'. Type 15, on the next line, is the only one with
        ' '245421'.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '245422', Classificacao_POC_ND = '245422' WHERE TipoDesconto = 14; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '245421', Classificacao_POC_ND = '245421' WHERE TipoDesconto = 15; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '245422', Classificacao_POC_ND = '245422' WHERE TipoDesconto = 16; "
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '245422', Classificacao_POC_ND = '245422' WHERE TipoDesconto = 17; "
        ' Type 18 is the last member of the 263991/263992 group. The final statement below repeats
        ' type 12's pair for type 80.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '263991', Classificacao_POC_ND = '263992' WHERE TipoDesconto = 18; "
        ' The final statement has no trailing "; ", like the last one in the pay-item batch. Any
        ' statement appended after it needs a separator.
        sql &= "UPDATE Descontos Set Classificacao_POC_D = '245321111', Classificacao_POC_ND = '245321112' WHERE TipoDesconto = 80 "
        ' Runs the deduction batch as one call on the same Pessoal provider, after the pay-item
        ' batch has finished.
        InovarMais.Core.SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' This string is the key looked up in Versao by ChildRun. Changing it makes the guard look for
    ''' a different row, so a database that already recorded the old string would run this step
    ''' again.
    ''' </summary>
    Public Overrides Function Version() As String
        ' The text is a fixed literal, so every call returns the same key. ChildRun places it
        ' between single quotes in the lookup, which is why it must never contain a quote
        ' character.
        Return "2013.089"
    End Function

#End Region

End Class
End Namespace
