' Resets the index of listed escalões in several staff categories and moves the affected staff
' records to the new index. ChildRun stops at once when Versao already holds this update's
' version. Otherwise it loads one snapshot of staff with DOCENTE = 'N' and nonzero Activo, with
' their current escalão and vencimento, then calls UpdateValoresTabelaEscaloes_Indice once per
' escalão, category and new index. For each escalão row off target, that method writes a D_LOG
' entry and copies each matching staff member's old values into PessoalEscaloesApagados. It then
' sets Pessoal.Indice, and sets Escaloes.Indice last.
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Class Pessoal_2013412
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Written as CreatedBy and ModifiedBy on every D_LOG and PessoalEscaloesApagados row this
    ''' update inserts, so those rows can be traced back to it.
    ''' </summary>
    Dim _LogVersao As String = "Atualização 2013.412"


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 11, 4, 15, 15, 0)
        End Get
    End Property

    ''' <summary>
    ''' Compared with Versao.Ver at the start of ChildRun to decide whether this update has already
    ''' been applied.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.412"
    End Function

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        ' Hands control to the PessoalHelper base; the work specific to this update is in the
        ' ChildRun override.
        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' verifica se já está aplicada
        Dim sqlSeriviços As String = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sqlSeriviços, InovarMais.Core.SQL.Parameter("Version", Version()))
        ' Any row for this version means the update is already applied, and leaving here keeps
        ' staff indices from being logged and moved a second time.
        If DT.Rows.Count > 0 Then Exit Sub

        '========ESCALÕES
        sqlSeriviços = "SELECT Pessoal.PK_Pessoal, Pessoal.INDICE, Escaloes.Escalao, CategoriaProfissional.CATEGORIA, Escaloes.Vencimento "
        sqlSeriviços &= "From Escaloes INNER JOIN "
        sqlSeriviços &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
        sqlSeriviços &= "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional INNER JOIN "
        ' Joining on both category and index keeps only staff whose current INDICE equals an
        ' escalão index of their own category; staff with no such escalão are absent from the
        ' snapshot and are never moved.
        sqlSeriviços &= "Pessoal ON Pessoal.ID_Categoria = CategoriaProfissional.PK_CategoriaProfissional AND Escaloes.Indice = Pessoal.INDICE "
        ' Staff with another DOCENTE value or a zero Activo are not loaded, so they keep their
        ' index even when their category is listed below.
        sqlSeriviços &= "WHERE (Pessoal.DOCENTE = 'N') AND (Pessoal.Activo <> 0) "

        ' Loaded once and never refreshed, so every call below matches staff by the index they had
        ' before this update started, even after earlier calls have changed Pessoal.Indice in the
        ' database.
        Dim DTPessoal As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sqlSeriviços, InovarMais.Core.SQL.EmptyParam)

        ' Every call in this list passes an escalão text equal to its new index, so each listed
        ' escalão ends at its own number. For example, escalão "5" of ASSISTENTE TÉCNICO stored at
        ' index 3 is set to 5, and one already at 5 is skipped. The calls don't affect each other
        ' because each filters on its own category and escalão.
        UpdateValoresTabelaEscaloes_Indice("1", "ASSISTENTE OPERACIONAL", 1, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("2", "ASSISTENTE OPERACIONAL", 2, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("3", "ASSISTENTE OPERACIONAL", 3, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("4", "ASSISTENTE OPERACIONAL", 4, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("5", "ASSISTENTE OPERACIONAL", 5, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("6", "ASSISTENTE OPERACIONAL", 6, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("7", "ASSISTENTE OPERACIONAL", 7, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("8", "ASSISTENTE OPERACIONAL", 8, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("9", "ASSISTENTE OPERACIONAL", 9, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("10", "ASSISTENTE OPERACIONAL", 10, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("11", "ASSISTENTE OPERACIONAL", 11, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("12", "ASSISTENTE OPERACIONAL", 12, DTPessoal)

        UpdateValoresTabelaEscaloes_Indice("8", "ENCARREGADO OPERACIONAL", 8, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("9", "ENCARREGADO OPERACIONAL", 9, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("10", "ENCARREGADO OPERACIONAL", 10, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("11", "ENCARREGADO OPERACIONAL", 11, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("12", "ENCARREGADO OPERACIONAL", 12, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("13", "ENCARREGADO OPERACIONAL", 13, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("14", "ENCARREGADO OPERACIONAL", 14, DTPessoal)

        UpdateValoresTabelaEscaloes_Indice("5", "ASSISTENTE TÉCNICO", 5, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("7", "ASSISTENTE TÉCNICO", 7, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("8", "ASSISTENTE TÉCNICO", 8, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("9", "ASSISTENTE TÉCNICO", 9, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("10", "ASSISTENTE TÉCNICO", 10, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("11", "ASSISTENTE TÉCNICO", 11, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("12", "ASSISTENTE TÉCNICO", 12, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("13", "ASSISTENTE TÉCNICO", 13, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("14", "ASSISTENTE TÉCNICO", 14, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("15", "ASSISTENTE TÉCNICO", 15, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("16", "ASSISTENTE TÉCNICO", 16, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("17", "ASSISTENTE TÉCNICO", 17, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("18", "ASSISTENTE TÉCNICO", 18, DTPessoal)

        UpdateValoresTabelaEscaloes_Indice("15", "COORDENADOR TÉCNICO", 15, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("17", "COORDENADOR TÉCNICO", 17, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("20", "COORDENADOR TÉCNICO", 20, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("22", "COORDENADOR TÉCNICO", 22, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("23", "COORDENADOR TÉCNICO", 23, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("24", "COORDENADOR TÉCNICO", 24, DTPessoal)

        UpdateValoresTabelaEscaloes_Indice("12", "TÉCNICO SUPERIOR", 12, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("16", "TÉCNICO SUPERIOR", 16, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("20", "TÉCNICO SUPERIOR", 20, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("21", "TÉCNICO SUPERIOR", 21, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("24", "TÉCNICO SUPERIOR", 24, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("26", "TÉCNICO SUPERIOR", 26, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("28", "TÉCNICO SUPERIOR", 28, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("30", "TÉCNICO SUPERIOR", 30, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("32", "TÉCNICO SUPERIOR", 32, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("34", "TÉCNICO SUPERIOR", 34, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("36", "TÉCNICO SUPERIOR", 36, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("38", "TÉCNICO SUPERIOR", 38, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("40", "TÉCNICO SUPERIOR", 40, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("42", "TÉCNICO SUPERIOR", 42, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("43", "TÉCNICO SUPERIOR", 43, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("46", "TÉCNICO SUPERIOR", 46, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("49", "TÉCNICO SUPERIOR", 49, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("50", "TÉCNICO SUPERIOR", 50, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("52", "TÉCNICO SUPERIOR", 52, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("54", "TÉCNICO SUPERIOR", 54, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("55", "TÉCNICO SUPERIOR", 55, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("58", "TÉCNICO SUPERIOR", 58, DTPessoal)

        UpdateValoresTabelaEscaloes_Indice("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 1, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 2, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 3, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 4, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 5, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 6, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR", 7, DTPessoal)

        UpdateValoresTabelaEscaloes_Indice("1", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 1, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("2", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 2, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("3", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 3, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("4", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 4, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("5", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 5, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("6", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 6, DTPessoal)
        UpdateValoresTabelaEscaloes_Indice("7", "CHEFE SERVIÇOS ADMINISTRAÇÃO ESCOLAR (SUBSTITUIÇÃO)", 7, DTPessoal)

    End Sub

    ''' <summary>
    ''' Sets one escalão of one category to NovoIndice and moves the staff who were on its old
    ''' index. Escalao and CategoriaProf must equal the stored text exactly, since both are compared
    ''' as SQL string literals. DTPessoal is only read here.
    ''' </summary>
    Private Sub UpdateValoresTabelaEscaloes_Indice(ByVal Escalao As String, ByVal CategoriaProf As String, ByVal NovoIndice As Integer, ByVal DTPessoal As DataTable)

        Dim sql As String = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
        sql &= "FROM Escaloes INNER JOIN "
        sql &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao INNER JOIN "
        sql &= "CategoriaProfissional ON GrupoEscalao.IDCategoria = CategoriaProfissional.PK_CategoriaProfissional "
        ' The Indice <> NovoIndice test leaves out rows already at the target, so a repeat call
        ' with the same arguments finds nothing.
        sql &= "WHERE (CategoriaProfissional.CATEGORIA = '" & CategoriaProf & "') AND (Escaloes.Escalao = '" & Escalao & "') AND (Escaloes.Indice <> " & NovoIndice & ") "

        Dim DT As DataTable = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        ' No escalão of that category and text is off target, so no log, staff change or history
        ' row is written.
        If DT.Rows.Count = 0 Then Exit Sub

        '2. itera sobre os registos escalões existentes e os funcionários com o índice atual, para
        '- Inserir LOG
        '- alterar o indice do funcionário na tabela Pessoal (campo Indice)
        '- alterar o indice do escalão na tabela Escaloes
        For Each R As DataRow In DT.Rows
            Dim PKEscalao As Integer = DataRows.Try(R, "PK_Escaloes", 0)
            ' The index before the change; it feeds the log text, the staff lookup and the history
            ' row, and it is read here before Escaloes is updated at the end of the loop.
            Dim IndiceAtual As Integer = DataRows.Try(R, "Indice", 0)

            ' Example: PK 40, category ASSISTENTE TÉCNICO, escalão "7", moving from 6 to 7 gives
            ' "Atualizou PK:40; Categoria:ASSISTENTE TÉCNICO; Escalao:7; De:6; Para:7".
            Dim log As String = "Atualizou PK:" & PKEscalao & "; Categoria:" & CategoriaProf & "; Escalao:" & Escalao & "; De:" & IndiceAtual & "; Para:" & NovoIndice & ""

            sql = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' One D_LOG row per changed escalão, written before any staff row is touched;
            ' RegistoLOG carries the text built above and AnexoLOG stays NULL.
            sql &= "VALUES (2025, 'ATUALIZACAO TABELA ESCALOES (INDICE) ND TEC.SUP. 2025', '" & log & "', NULL, GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "')"
            InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

            ' Filters the snapshot, not the database, on category and old index only. The escalão
            ' text is not part of the match, so every staff row of this category whose snapshot
            ' index is IndiceAtual is moved.
            Dim ROWS = DTPessoal.Select("CATEGORIA = '" & CategoriaProf & "' AND Indice = " & IndiceAtual & "")
            For Each RP In ROWS
                Dim PKPres As Integer = DataRows.Try(RP, "PK_Pessoal", 0)

                ' Keeps the staff member's previous escalão, index and vencimento before the index
                ' changes; FKPessoalEscalao and IDEscalao are stored as -1 and both dates as NULL.
                Dim sqlPessoal As String = "INSERT INTO PessoalEscaloesApagados (FKPessoalEscalao, IDFuncionario, IDEscalao, DataAlteracao, DataPrevista, Escalao, Indice, Vencimento, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                ' The vencimento becomes text in the current culture. Replacing commas with dots
                ' keeps it one SQL number, e.g. 1234,56 becomes 1234.56 instead of splitting into
                ' two values.
                sqlPessoal &= "VALUES (-1, " & PKPres & ", -1, NULL, NULL, @EscalaoApagado, " & IndiceAtual & ", " & Replace(DataRows.Try(RP, "Vencimento", 0.0), ",", ".") & ", GETDATE(), '" & _LogVersao & "', GETDATE(), '" & _LogVersao & "'); "
                ' Sent in the same batch right after the history insert, so the old values are
                ' stored before the staff index changes.
                sqlPessoal &= "UPDATE Pessoal SET Indice = " & NovoIndice & " WHERE (PK_Pessoal = " & PKPres & ") "
                ' Only the escalão text goes in as a parameter; the other values are already in
                ' the SQL text.
                InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlPessoal, InovarMais.Core.SQL.Parameter("EscalaoApagado", DataRows.Try(RP, "Escalao", "")))
            Next

            'Actualizar o registo da tabela de vencimentos para o Escalão original, para acertar os índices
            sql = "UPDATE Escaloes SET Indice = " & NovoIndice & " WHERE (PK_Escaloes = " & PKEscalao & ") "
            ' Runs after this escalão's staff are moved; once its Indice equals NovoIndice the row
            ' no longer matches the query above, so a rerun skips it.
            InovarMais.Core.SQL.X(LorroTix.SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        Next

    End Sub

End Class
End Namespace
