' Applies one salary revision to the personnel database. It raises minimum pay, rewrites teacher
' pay-scale values by index and category, resets the base pay of active teachers by index, and
' sets the Vencimento of named non-teaching categories per escalão. Run hands control to the base
' class's MotherRun, while ChildRun holds the ordered steps and stops early if Versao already
' records this class's Version string or the school's NC matches one particular value. Each helper
' first reads the rows it will change, writes their old values to D_LOG, and only then issues the
' UPDATE, so the log keeps the pre-change state. Decimal values go into the SQL text with any
' comma separator turned into a dot.
Imports System.Data.SqlClient
Imports Newtonsoft.Json
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports i9.Services
Imports LorroTix.SubSonicHelper
Imports ServiceStack.DataAnnotations
Imports System.ComponentModel.DataAnnotations.Schema


Namespace LorroTix
    Class Pessoal_2013334
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Written as CreatedBy and ModifiedBy on every D_LOG row this class inserts. ChildRun also
        ''' passes it to UpdateSalarioMinimo as that method's UtilizadorLOG.
        ''' </summary>
        Dim _LogVersao As String = "Atualização 2013.334"

        ''' <summary>
        ''' Tells the IUpdateBD contract which database this update targets: always the Pessoal
        ''' item.
        ''' </summary>
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Pessoal
            End Get
        End Property

        ''' <summary>
        ''' Returns a fixed timestamp for the IUpdateBD contract. A new DateTime with the same value
        ''' is built on every read.
        ''' </summary>
        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2024, 1, 8, 22, 45, 00)
            End Get
        End Property

        ''' <summary>
        ''' ChildRun compares this string with Versao.Ver, so changing it changes which earlier run
        ''' counts as already applied.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.334"
        End Function

        ''' <summary>
        ''' Entry point from IUpdateBD. It does no work of its own and forwards pkEscola to the base
        ''' class's MotherRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Overrides the base hook with the concrete update steps. The steps run in this order:
        ''' minimum pay, teacher scale rows, teacher base pay, then the non-teaching scale table.
        ''' Each step commits its own statements through SQL.X, so a failure part way through leaves
        ''' the earlier steps applied.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim _SQLCommand As String

            ' Guard against reapplying: if any Versao row already carries this Version string, the
            ' method returns before touching data.
            _SQLCommand = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim _DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)
            ' Any row at all in the grouped result counts as a hit; the PK_Versao value itself is
            ' never read.
            If _DataTable.Rows.Count > 0 Then Exit Sub

            ' GROUP BY makes the NC values distinct, but only the first returned row is checked
            ' below.
            _SQLCommand = "SELECT NC FROM Escola GROUP BY NC"
            _DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)
            If _DataTable.Rows.Count > 0 Then
                ' A missing or unreadable NC falls back to "0", which never matches the excluded
                ' value, so the update proceeds.
                Dim _NewNC As String = DataRows.Try(Of String)(_DataTable.Rows(0), "NC", "0")
                ' A database whose first Escola NC equals this exact string skips the whole
                ' revision, including the minimum-pay step.
                If _NewNC = "600063500" Then
                    Exit Sub
                End If
            End If

            ' Runs first, so every active person with a positive RemuneracaoTransitoria below
            ' 821.83 is already raised when the teacher steps run. Escaloes rows at exactly 820
            ' also become 821.83 here.
            UpdateSalarioMinimo(820, 821.83, _LogVersao)

            'vamos ajustar os vencimentos dos docentes
            _SQLCommand = "select distinct idcategoria "
            ' Collects the distinct categories still referenced by scale entries of active,
            ' non-deleted teachers. Only negative idcategoria values qualify, and isnull treats a
            ' missing Deleted as not deleted and a missing Activo as inactive.
            _SQLCommand = _SQLCommand & "from pessoal inner join PessoalEscaloes on PK_Pessoal = IDFuncionario inner join Escaloes on pk_escaloes=idescalao inner join grupoescalao on idgrupoescalao=pk_grupoescalao "
            _SQLCommand = _SQLCommand & "where pessoal.docente = 'S' and isnull(pessoal.deleted,0) = 0 and isnull(pessoal.Activo,0) <> 0 and (idcategoria < 0)"
            Dim _dt As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)
            ' Each qualifying category receives the same ten index-to-value pairs. For example, a
            ' category with id -3 gets its Indice 167 rows set to 1657.53 and its Indice 370 rows
            ' set to 3613.16. Categories with no matching Indice rows are left untouched.
            For Each _dRow As DataRow In _dt.Rows
                ' A missing idcategoria reads as 0, and category 0 matches nothing, so such a row
                ' produces no update.
                Dim _IDCategoriaDocStat As Integer = DataRows.Try(_dRow, "idcategoria", 0)
                UpdateValoresTabelaEscaloes_D(167, _IDCategoriaDocStat, 1657.53)
                UpdateValoresTabelaEscaloes_D(188, _IDCategoriaDocStat, 1854.09)
                UpdateValoresTabelaEscaloes_D(205, _IDCategoriaDocStat, 2016.85)
                UpdateValoresTabelaEscaloes_D(218, _IDCategoriaDocStat, 2141.31)
                UpdateValoresTabelaEscaloes_D(235, _IDCategoriaDocStat, 2304.07)
                UpdateValoresTabelaEscaloes_D(245, _IDCategoriaDocStat, 2399.8)
                UpdateValoresTabelaEscaloes_D(272, _IDCategoriaDocStat, 2658.3)
                UpdateValoresTabelaEscaloes_D(299, _IDCategoriaDocStat, 2919.83)
                UpdateValoresTabelaEscaloes_D(340, _IDCategoriaDocStat, 3320.22)
                UpdateValoresTabelaEscaloes_D(370, _IDCategoriaDocStat, 3613.16)
            Next

            '167 ENS/COOP (INFANT D)
            '151 ENS/COOP (INFANT ESP)
            '126 ENS/COOP (INFANT)
            '112 ENS/COOP (PRIMARIO)
            '89  ENS/COOP(2 CICLO)

            UpdateVencimentoBaseDocente(167, 1657.53)
            ' Together with the call just above, sets the base pay of active teachers by their
            ' Pessoal.Indice. Indice 167 gets the same value as the scale row for 167 updated in
            ' the loop. A teacher on an index not listed here keeps whatever the minimum-pay step
            ' left.
            UpdateVencimentoBaseDocente(151, 1508.81)
            UpdateVencimentoBaseDocente(126, 1276.43)
            UpdateVencimentoBaseDocente(112, 1146.3)
            UpdateVencimentoBaseDocente(89, 932.52)


            'ACTUALIZA A TABELA ESCALOES
            UpdateValoresTabelaEscaloes("1", "ASSISTENTE OPERACIONAL", 821.83)
            ' Together with the call just above, this block sets scale values by category name and
            ' escalão text. The names must equal CategoriaProfissional.CATEGORIA exactly,
            ' including accents, or nothing matches. Escalões 1 to 5 share 821.83, the new minimum
            ' value passed to UpdateSalarioMinimo.
            UpdateValoresTabelaEscaloes("2", "ASSISTENTE OPERACIONAL", 821.83)
            UpdateValoresTabelaEscaloes("3", "ASSISTENTE OPERACIONAL", 821.83)
            UpdateValoresTabelaEscaloes("4", "ASSISTENTE OPERACIONAL", 821.83)
            UpdateValoresTabelaEscaloes("5", "ASSISTENTE OPERACIONAL", 821.83)
            UpdateValoresTabelaEscaloes("6", "ASSISTENTE OPERACIONAL", 869.84)
            UpdateValoresTabelaEscaloes("7", "ASSISTENTE OPERACIONAL", 922.47)
            UpdateValoresTabelaEscaloes("8", "ASSISTENTE OPERACIONAL", 961.4)
            UpdateValoresTabelaEscaloes("9", "ASSISTENTE OPERACIONAL", 1017.56)
            UpdateValoresTabelaEscaloes("10", "ASSISTENTE OPERACIONAL", 1070.19)
            UpdateValoresTabelaEscaloes("11", "ASSISTENTE OPERACIONAL", 1122.84)
            UpdateValoresTabelaEscaloes("12", "ASSISTENTE OPERACIONAL", 1175.46)

            ' Escalões 8 to 12 repeat the values used for the same escalões in the preceding
            ' category.
            UpdateValoresTabelaEscaloes("8", "ENCARREGADO OPERACIONAL", 961.4)
            UpdateValoresTabelaEscaloes("9", "ENCARREGADO OPERACIONAL", 1017.56)
            UpdateValoresTabelaEscaloes("10", "ENCARREGADO OPERACIONAL", 1070.19)
            UpdateValoresTabelaEscaloes("11", "ENCARREGADO OPERACIONAL", 1122.84)
            UpdateValoresTabelaEscaloes("12", "ENCARREGADO OPERACIONAL", 1175.46)
            UpdateValoresTabelaEscaloes("13", "ENCARREGADO OPERACIONAL", 1228.09)
            UpdateValoresTabelaEscaloes("14", "ENCARREGADO OPERACIONAL", 1280.72)

            ' Escalão 5 gets 922.47, the same value as escalão 7, and escalão 6 has no entry for
            ' this category.
            UpdateValoresTabelaEscaloes("5", "ASSISTENTE TÉCNICO", 922.47)
            UpdateValoresTabelaEscaloes("7", "ASSISTENTE TÉCNICO", 922.47)
            UpdateValoresTabelaEscaloes("8", "ASSISTENTE TÉCNICO", 961.4)
            UpdateValoresTabelaEscaloes("9", "ASSISTENTE TÉCNICO", 1017.56)
            UpdateValoresTabelaEscaloes("10", "ASSISTENTE TÉCNICO", 1070.19)
            UpdateValoresTabelaEscaloes("11", "ASSISTENTE TÉCNICO", 1122.84)
            UpdateValoresTabelaEscaloes("12", "ASSISTENTE TÉCNICO", 1175.46)
            UpdateValoresTabelaEscaloes("13", "ASSISTENTE TÉCNICO", 1228.09)
            UpdateValoresTabelaEscaloes("14", "ASSISTENTE TÉCNICO", 1280.72)
            UpdateValoresTabelaEscaloes("15", "ASSISTENTE TÉCNICO", 1333.35)
            UpdateValoresTabelaEscaloes("16", "ASSISTENTE TÉCNICO", 1385.99)
            UpdateValoresTabelaEscaloes("17", "ASSISTENTE TÉCNICO", 1438.62)
            UpdateValoresTabelaEscaloes("18", "ASSISTENTE TÉCNICO", 1491.25)

            ' Only the listed escalões are touched. Any other escalão in this category keeps its
            ' current Vencimento.
            UpdateValoresTabelaEscaloes("15", "COORDENADOR TÉCNICO", 1333.35)
            UpdateValoresTabelaEscaloes("17", "COORDENADOR TÉCNICO", 1438.62)
            UpdateValoresTabelaEscaloes("20", "COORDENADOR TÉCNICO", 1596.52)
            UpdateValoresTabelaEscaloes("22", "COORDENADOR TÉCNICO", 1701.78)
            UpdateValoresTabelaEscaloes("23", "COORDENADOR TÉCNICO", 1754.41)
            UpdateValoresTabelaEscaloes("24", "COORDENADOR TÉCNICO", 1807.04)

            ' Escalões here step by three or four, and each call matches the Escalao column as
            ' text, so "12" matches only the stored string "12".
            UpdateValoresTabelaEscaloes("12", "TÉCNICO SUPERIOR", 1175.46)
            UpdateValoresTabelaEscaloes("16", "TÉCNICO SUPERIOR", 1385.99)
            UpdateValoresTabelaEscaloes("20", "TÉCNICO SUPERIOR", 1596.52)
            UpdateValoresTabelaEscaloes("24", "TÉCNICO SUPERIOR", 1807.04)
            UpdateValoresTabelaEscaloes("28", "TÉCNICO SUPERIOR", 2023.89)
            UpdateValoresTabelaEscaloes("32", "TÉCNICO SUPERIOR", 2240.74)
            UpdateValoresTabelaEscaloes("36", "TÉCNICO SUPERIOR", 2457.57)
            UpdateValoresTabelaEscaloes("40", "TÉCNICO SUPERIOR", 2674.43)
            UpdateValoresTabelaEscaloes("43", "TÉCNICO SUPERIOR", 2838.52)
            UpdateValoresTabelaEscaloes("46", "TÉCNICO SUPERIOR", 3004.4)
            UpdateValoresTabelaEscaloes("49", "TÉCNICO SUPERIOR", 3170.28)
            UpdateValoresTabelaEscaloes("52", "TÉCNICO SUPERIOR", 3336.16)
            UpdateValoresTabelaEscaloes("55", "TÉCNICO SUPERIOR", 3502.05)
            UpdateValoresTabelaEscaloes("58", "TÉCNICO SUPERIOR", 3667.94)

            ' This category and its substitution variant below receive identical values. They are
            ' separate names in CategoriaProfissional, so each needs its own set of calls.
            UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1403.54)
            UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1473.71)
            UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1578.97)
            UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1736.87)
            UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1789.49)
            UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1861.25)
            UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1987.76)

            UpdateValoresTabelaEscaloes("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1403.54)
            UpdateValoresTabelaEscaloes("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1473.71)
            UpdateValoresTabelaEscaloes("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1578.97)
            UpdateValoresTabelaEscaloes("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1736.87)
            UpdateValoresTabelaEscaloes("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1789.49)
            UpdateValoresTabelaEscaloes("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1861.25)
            UpdateValoresTabelaEscaloes("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1987.76)

        End Sub

#Region "MINIMO"
        ''' <summary>
        ''' Minimum-pay step in two phases: first Pessoal.RemuneracaoTransitoria, then
        ''' Escaloes.Vencimento. Each phase logs old values to D_LOG before its UPDATE. For staff
        ''' the bound is strict: with ValorNovo 821.83, values of 500 and 820 become 821.83, while 0
        ''' and 821.83 stay as they are. For scale rows only an exact match on ValorAntigo is
        ''' replaced.
        ''' </summary>
        Private Sub UpdateSalarioMinimo(ValorAntigo As Double, ValorNovo As Double, UtilizadorLOG As String)
            Dim _SQLCommand As String

            _SQLCommand = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal "
            ' Replace converts the Double to text in the current culture and swaps a comma for a
            ' dot. Under a comma-decimal culture, 821.83 renders as "821,83" and goes into the SQL
            ' as 821.83.
            _SQLCommand = _SQLCommand & "WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " _
                & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0) "
            Dim _dt As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

            Dim _RegistoLOG As String = ""
            ' Builds one semicolon-separated record for all affected staff, such as "PK:12,
            ' Remun:800;PK:15, Remun:820;". The whole set goes into a single D_LOG row rather than
            ' one row per person.
            For Each _dRow As DataRow In _dt.Rows
                Dim _pk As Integer = DataRows.Try(_dRow, "PK_Pessoal", 0)
                Dim _Venc As Double = DataRows.Try(Of Double)(_dRow, "RemuneracaoTransitoria", 0)
                _RegistoLOG = _RegistoLOG & "PK:" & _pk & ", Remun:" & _Venc & ";"
            Next

            ' No D_LOG row is written when nothing qualifies. The UPDATE below still runs, but
            ' then changes nothing.
            If Trim(_RegistoLOG) <> "" Then
                _SQLCommand = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                _SQLCommand = _SQLCommand & "VALUES (2023, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " PESSOAL', '" & _RegistoLOG & "', NULL, GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"
                SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)
            End If

            ' Repeats the SELECT's WHERE clause, so the rows updated are the ones just logged,
            ' unless data changes in between.
            _SQLCommand = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(ValorNovo, ",", ".") & " "
            _SQLCommand = _SQLCommand & "WHERE (RemuneracaoTransitoria > 0) AND (RemuneracaoTransitoria < " _
                & Replace(ValorNovo, ",", ".") & ") AND (Activo <> 0)"
            SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

            ' Cleared so the scale-table log does not carry over the staff entries.
            _RegistoLOG = ""

            _SQLCommand = "SELECT PK_Escaloes, Vencimento FROM Escaloes "
            ' Matches Vencimento for exact equality with ValorAntigo. A scale value that differs
            ' from 820 by any fraction is not picked up.
            _SQLCommand = _SQLCommand & "WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
            _dt = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

            For Each _dRow As DataRow In _dt.Rows
                Dim _pk As Integer = DataRows.Try(_dRow, "PK_Escaloes", 0)
                Dim _Venc As Double = DataRows.Try(Of Double)(_dRow, "Vencimento", 0)
                _RegistoLOG = _RegistoLOG & "PK:" & _pk & ", Remun:" & _Venc & ";"
            Next

            If Trim(_RegistoLOG) <> "" Then
                _SQLCommand = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                _SQLCommand = _SQLCommand & "VALUES (2023, 'ATUALIZACAO SALARIO MINIMO " & ValorNovo & " ESCALOES', '" & _RegistoLOG & "', NULL, GETDATE(), '" & UtilizadorLOG & "', GETDATE(), '" & UtilizadorLOG & "')"
                SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)
            End If

            ' Runs after the log so the recorded values are the pre-update amounts.
            _SQLCommand = "UPDATE Escaloes SET Vencimento = " & Replace(ValorNovo, ",", ".") & " "
            _SQLCommand = _SQLCommand & "WHERE (Vencimento = " & Replace(ValorAntigo, ",", ".") & ") "
            SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

        End Sub

#End Region

#Region "ESCALOES ATUALIZACAO"

        ''' <summary>
        ''' Sets one Vencimento value for every scale row whose category name and escalão text both
        ''' match. Rows already equal to NovoValor are excluded by the query, so calling this again
        ''' with the same arguments writes neither a log entry nor an update. Each changed row gets
        ''' its own D_LOG entry recording old and new values, followed by an UPDATE by primary key.
        ''' </summary>
        Private Sub UpdateValoresTabelaEscaloes(Escalao As String, CategoriaProf As String, NovoValor As Double)
            Dim _SQLCommand As String

            _SQLCommand = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            _SQLCommand = _SQLCommand & "FROM Escaloes INNER JOIN "
            _SQLCommand = _SQLCommand & "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
            _SQLCommand = _SQLCommand & "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
            _SQLCommand = _SQLCommand & "WHERE (CategoriaProfissional.CATEGORIA = '" & CategoriaProf & "') " _
                & "AND (Escaloes.Escalao = '" & Escalao & "') AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "

            Dim _dt As DataTable
            ' The read goes through the BdItem.Pessoal overload, while the writes below use the
            ' connection-string form.
            _dt = SQL.Q(BdItem.Pessoal, _SQLCommand, SQL.EmptyParam)

            If _dt.Rows.Count = 0 Then Exit Sub

            For Each _dRow As DataRow In _dt.Rows
                Dim _pk As Integer = DataRows.Try(_dRow, "PK_Escaloes", 0)
                Dim _AntigoValor As Double = DataRows.Try(Of Double)(_dRow, "Vencimento", 0)
                ' Example entry: "Atualizou PK:40; Categoria:TÉCNICO SUPERIOR; Escalao:12;
                ' De:1150.5; Para:1175.46", with both amounts carrying dot decimals.
                Dim _RegistoLOG As String = "Atualizou PK:" & _pk & "; Categoria:" & CategoriaProf & "; Escalao:" & Escalao _
                            & "; De:" & Replace(_AntigoValor, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""

                _SQLCommand = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                _SQLCommand = _SQLCommand & "VALUES (2024, 'ATUALIZACAO TABELA ESCALOES ND 2024', '" & _RegistoLOG & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

                ' Updating by PK_Escaloes limits the change to the row just logged, even if
                ' several rows share the category and escalão.
                _SQLCommand = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & _pk & ") "
                SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

            Next

        End Sub

        ''' <summary>
        ''' Same read, log and update pattern as UpdateValoresTabelaEscaloes, but it matches on the
        ''' numeric GrupoEscalao.IDCategoria and Escaloes.Indice instead of category name and
        ''' escalão text. It does not join CategoriaProfissional, so it works for category ids with
        ''' no name row, such as the negative ids chosen in ChildRun.
        ''' </summary>
        Private Sub UpdateValoresTabelaEscaloes_D(Indice As Integer, IDCategoria As Integer, NovoValor As Double)
            Dim _SQLCommand As String

            _SQLCommand = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
            _SQLCommand = _SQLCommand & "FROM Escaloes INNER JOIN "
            _SQLCommand = _SQLCommand & "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao "
            _SQLCommand = _SQLCommand & "WHERE (GrupoEscalao.IDCategoria = " & IDCategoria & ") " _
                & "AND (Escaloes.Indice = " & Indice & ") AND (Escaloes.Vencimento <> " & Replace(NovoValor, ",", ".") & ") "

            Dim _dt As DataTable
            _dt = SQL.Q(BdItem.Pessoal, _SQLCommand, SQL.EmptyParam)

            ' No scale row differs from NovoValor, for example on a repeat run, so there is
            ' nothing to log or change.
            If _dt.Rows.Count = 0 Then Exit Sub

            For Each _dRow As DataRow In _dt.Rows
                Dim _pk As Integer = DataRows.Try(_dRow, "PK_Escaloes", 0)
                Dim _AntigoValor As Double = DataRows.Try(Of Double)(_dRow, "Vencimento", 0)
                Dim _RegistoLOG As String = "Atualizou PK:" & _pk & "; IDCategoria:" & IDCategoria & "; Indice:" & Indice _
                            & "; De:" & Replace(_AntigoValor, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""

                _SQLCommand = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                ' The TipoLOG text ends in "D 2024", which separates these entries from the
                ' name-based variant's "ND 2024" entries.
                _SQLCommand = _SQLCommand & "VALUES (2024, 'ATUALIZACAO TABELA ESCALOES D 2024', '" & _RegistoLOG & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

                _SQLCommand = "UPDATE Escaloes SET Vencimento = " & Replace(NovoValor, ",", ".") & " WHERE (PK_Escaloes = " & _pk & ") "
                SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

            Next

        End Sub

        ''' <summary>
        ''' Sets RemuneracaoTransitoria to VencBase for active teachers on the given Indice whose
        ''' current value is positive. There is no filter on the current amount, so every matching
        ''' teacher gets a D_LOG entry and an UPDATE on each call, even when the value is already
        ''' VencBase.
        ''' </summary>
        Private Sub UpdateVencimentoBaseDocente(Indice As Integer, VencBase As Double)
            Dim _SQLCommand As String


            ' Docente must equal 'S' exactly, and staff with zero or negative remuneration are
            ' left as they are.
            _SQLCommand = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) " _
                & "AND (Indice = " & Indice & ") AND (Activo <> 0) AND (Docente = 'S') "
            Dim _dt As DataTable = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

            For Each _dRow As DataRow In _dt.Rows
                Dim _pk As Integer = DataRows.Try(_dRow, "PK_Pessoal", 0)
                Dim _Venc As Double = DataRows.Try(Of Double)(_dRow, "RemuneracaoTransitoria", 0)
                ' The old amount is concatenated without the comma-to-dot swap, so it appears in
                ' the log in current-culture format.
                Dim _RegistoLOG = "PK:" & _pk & ", Remun:" & _Venc & ""

                _SQLCommand = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                _SQLCommand = _SQLCommand & "VALUES (2024, 'ATUALIZACAO VENC BASE CONTRATADOS " & Indice & " - " & VencBase & " DOCENTES', '" & _RegistoLOG & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
                SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)

                ' The UPDATE is limited to the one PK just logged, so the log and the change line
                ' up row by row.
                _SQLCommand = "UPDATE Pessoal SET RemuneracaoTransitoria = " & Replace(VencBase, ",", ".") & " WHERE (PK_Pessoal = " & _pk & ")"
                SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, _SQLCommand, SQL.EmptyParam)


            Next

        End Sub

#End Region

    End Class
End Namespace
