' Refreshes two lookup tables in the BdItem.MISI database, profession classes and professions,
' from data staged in temporary tables. ActualizaClassesProfissoes builds its own staging table
' from inline INSERT statements, overwrites the names of existing classes by code and inserts the
' codes not yet present. ActualizaProfissoes calls CriaTabelaRelacaoProfissoes and
' CriaTabelaProfissoes to stage Tmp_RelacaoProfissoes and Tmp_Profissoes. It remaps old profession
' codes to new ones, then inserts staged professions still missing. Statements run through SQL.X
' and reads through SQL.Q, with values written into the SQL text and single quotes doubled, and
' each method drops its staging tables at the end.
Imports i9.Services
Imports InovarMais.Core
Imports InovarMais.Core.Constantes
Imports InovarMais.Core.Classes
Imports InovarMais.Core.[Shared]
Imports SubSonic
Imports System.Web
Imports Newtonsoft.Json

Imports System.Text
Imports LorroTix.WebApp.webService

Namespace LorroTix
Partial Public Class Actualizacoes_Scripts_Profissoes


    ''' <summary>
    ''' Upserts classes by code. A row whose CodClasseProf matches a staged CodClasse gets its
    ''' Classe_Profissao overwritten, and a staged code with no existing row is inserted. Existing
    ''' rows whose codes are not staged are left as they are. For example, an existing row with code
    ''' '22' is renamed to 'Profissionais de saúde', while a staged '99' absent from the table is
    ''' inserted.
    ''' </summary>
    Public Shared Sub ActualizaClassesProfissoes()

        ' Collects every staging INSERT so that the whole list is sent to the database in a single
        ' SQL.X call.
        Dim sb As New Text.StringBuilder()
        Dim SQL As String = ""

        ' The service is used here only to check whether a staging table is left over from an
        ' earlier run.
        Dim srv As New DALMISI.ActualizacaoService()

        'Verificar se Tabela Tmp existe
        If srv.VerificaExisteTabela("Tmp_ClassesProfissoes") Then
            'DROP TABELA
            SQL = "DROP TABLE Tmp_ClassesProfissoes "
            ' CREATE TABLE below fails if the table already exists, so a leftover table must be
            ' dropped first.
            InovarMais.Core.SQL.X(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)
        End If

        'Tabela temporária para guardar as novas Classes de Profissões
        SQL = "CREATE TABLE [dbo].Tmp_ClassesProfissoes " &
                     "(CodClasse VARCHAR(50) NULL, " &
                     "Classe VARCHAR(255) NULL) "
        ' Codes are stored as text, so leading zeros such as '01' are kept, and every comparison
        ' below is a string comparison.
        InovarMais.Core.SQL.X(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)

        'Inserir dados na Tabela Tmp
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('01', 'Oficiais das Forças Armadas'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('02', 'Sargentos das Forças Armadas'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('03', 'Outro Pessoal das Forças Armadas'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('11', 'Representantes do poder legislativo e de órgãos executivos, dirigentes superiores da Administração Pública, de organizações especializadas, directores e gestores de empresas'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('12', 'Directores de serviços administrativos e comerciais'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('13', 'Directores de produção e de serviços especializados'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('14', 'Directores de hotelaria, restauração, comércio e de outros serviços'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('21', 'Especialistas das ciências físicas, matemáticas, engenharias e técnicas afins'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('22', 'Profissionais de saúde'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('23', 'Professores'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('24', 'Especialistas em finanças, contabilidade, organização administrativa, relações públicas e comerciais'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('25', 'Especialistas em tecnologias de informação e comunicação (TIC)'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('26', 'Especialistas em assuntos jurídicos, sociais, artísticos e culturais'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('31', 'Técnicos e profissões das ciências e engenharia, de nível intermédio'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('32', 'Técnicos e profissionais, de nível intermédio da saúde'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('33', 'Técnicos de nível intermédio, das áreas financeira, administrativa e dos negócios'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('34', 'Técnicos de nível intermédio dos serviços jurídicos, sociais, desportivos, culturais e similares'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('35', 'Técnicos das tecnologias de informação e comunicação'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('41', 'Empregados de escritório, secretários em geral e operadores de processamento de dados'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('42', 'Pessoal de apoio directo a clientes'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('43', 'Operadores de dados, de contabilidade, estatística, de serviços financeiros e relacionados com o registo'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('44', 'Outro pessoal de apoio de tipo administrativo'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('51', 'Trabalhadores dos serviços pessoais'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('52', 'Vendedores'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('53', 'Trabalhadores dos cuidados pessoais e similares'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('54', 'Pessoal dos serviços de protecção e segurança'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('61', 'Agricultores e trabalhadores qualificados da agricultura e produção animal, orientados para o mercado'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('62', 'Trabalhadores qualificados da floresta, pesca e caça, orientados para o mercado'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('63', 'Agricultores, criadores de animais, pescadores, caçadores e colectores, de subsistência'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('71', 'Trabalhadores qualificados da construção e similares, excepto electricista'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('72', 'Trabalhadores qualificados da metalurgia, metalomecânica e similares'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('73', 'Trabalhadores qualificados da impressão, do fabrico de instrumentos de precisão, joalheiros, artesãos e similares'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('74', 'Trabalhadores qualificados em electricidade e em electrónica'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('75', 'Trabalhadores da transformação de alimentos, da madeira, do vestuário e outras indústrias e artesanato'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('81', 'Operadores de instalações fixas e máquinas'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('82', 'Trabalhadores da montagem'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('83', 'Condutores de veículos e operadores de equipamentos móveis'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('91', 'Trabalhador de limpeza'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('92', 'Trabalhadores não qualificados da agricultura, produção animal, pesca e floresta'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('93', 'Trabalhadores não qualificados da indústria extractiva, construção, indústria transformadora e transportes'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('94', 'Assistentes na preparação de refeições'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('95', 'Vendedores ambulantes (excepto de alimentos) e prestadores de serviços na rua'); ")
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('96', 'Trabalhadores dos resíduos e de outros serviços elementares'); ")
        ' The statements are joined by "; " into one batch, so this last one needs no trailing
        ' separator.
        sb.Append("INSERT INTO Tmp_ClassesProfissoes (CodClasse, Classe) VALUES ('99', 'Outra') ")

        InovarMais.Core.SQL.X(BdItem.MISI, sb.ToString, InovarMais.Core.SQL.EmptyParam)

        'Ir buscar dados da Tabela original
        SQL = "SELECT PK_ClasseProfissaoMISI, CodClasseProf FROM ClasseProfissao_MISI "
        ' A single snapshot serves both passes below. The update pass changes only the name, never
        ' CodClasseProf, so the codes used by the insert check are still current.
        Dim tblClassesProf As DataTable = InovarMais.Core.SQL.Q(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)

        'Ir buscar dados da Tabela auxiliar
        SQL = "SELECT CodClasse, Classe FROM Tmp_ClassesProfissoes "
        Dim tblTmpClassesProf As DataTable = InovarMais.Core.SQL.Q(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)

        'Comparar tabelas e se necessário actualizar ou inserir:

        'Actualizar na tabela original
        For Each row As DataRow In tblClassesProf.Rows
            ' The filter matches the code text exactly. An existing code with no staged match
            ' yields an empty array, so that row keeps its current name.
            Dim newRows As DataRow() = tblTmpClassesProf.Select("CodClasse = '" & CStr(row.Item("CodClasseProf")) & "'")
            For Each newRow As DataRow In newRows
                ' Doubling quotes keeps names with apostrophes valid as literals. CInt throws if
                ' the key is DBNull or not numeric, which stops the method partway, with earlier
                ' updates already applied.
                SQL = "UPDATE ClasseProfissao_MISI SET Classe_Profissao = '" & Replace(newRow.Item("Classe").ToString(), "'", "''") & "' " &
                                "WHERE (PK_ClasseProfissaoMISI = " & CInt(row.Item("PK_ClasseProfissaoMISI")) & ")"
                InovarMais.Core.SQL.X(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)
            Next
        Next

        ' A staged code is inserted only when no existing row carries that exact code text.
        For Each row As DataRow In tblTmpClassesProf.Rows
            Dim newRows As DataRow() = tblClassesProf.Select("CodClasseProf = '" & CStr(row.Item("CodClasse")) & "'")
            If newRows.Length = 0 Then
                ' IDWinga receives the same code text as CodClasseProf. For example, staged ('99',
                ' 'Outra') becomes ('99', 'Outra', '99').
                SQL = "INSERT INTO ClasseProfissao_MISI (CodClasseProf, Classe_Profissao, IDWinga) VALUES ('" & Replace(row.Item("CodClasse").ToString(), "'", "''") & "', '" & Replace(row.Item("Classe").ToString(), "'", "''") & "', '" & Replace(row.Item("CodClasse").ToString(), "'", "''") & "')"

                InovarMais.Core.SQL.X(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)

            End If
        Next

        ' The empty Catch lets the method finish even if the drop fails after the data is already
        ' written. A leftover table is removed by the existence check at the start of the next
        ' run.
        Try
            'DROP TABELA
            SQL = "DROP TABLE Tmp_ClassesProfissoes "
            InovarMais.Core.SQL.X(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)
        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Runs in two stages: remap existing professions through the relation table, then insert any
    ''' staged profession whose code is still absent. The order matters. Inserting first would add a
    ''' new code that a later remap also writes onto an old row, which would leave two rows with
    ''' that code.
    ''' </summary>
    Public Shared Sub ActualizaProfissoes()

        Dim srv As New DALMISI.ActualizacaoService()
        Dim SQL As String = ""

        'Tabela temporária para guardar a relação entre Profissões antigas e novas
        CriaTabelaRelacaoProfissoes()

        'Tabela temporária para guardar as Profissões
        CriaTabelaProfissoes()

        'Ir buscar dados da Tabela original
        SQL = "SELECT PK_ProfissaoMISI, CodProf, Profissao, Classe_id, IDWingaN, IDWingaT FROM Profissao_MISI "
        ' This snapshot is taken before the update loop changes codes. It is read again before
        ' the insert check below, so that codes written by the updates are found.
        Dim tblClassesProf As DataTable = InovarMais.Core.SQL.Q(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)

        'Ir buscar dados da Tabela auxiliar
        SQL = "SELECT CodProfAntigo, CodProfNovo, NomeProfNovo FROM Tmp_RelacaoProfissoes "
        ' Each relation row maps an old code to a new code and the new name.
        Dim tblTmpClassesProf As DataTable = InovarMais.Core.SQL.Q(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)

        'Ir buscar dados da Tabela auxiliar
        SQL = "SELECT CodProf, NomeProf FROM Tmp_Profissoes "
        ' Full list of professions that must exist after the remap, read once because nothing
        ' below changes it.
        Dim tblTmpProf As DataTable = InovarMais.Core.SQL.Q(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)

        'Comparar tabelas e se necessário actualizar ou inserir:
        'Verificar o mesmo para tabela de relação

        'Actualizar na tabela original
        For Each row As DataRow In tblClassesProf.Rows
            ' If the relation holds several rows for the same old code, each one issues an UPDATE
            ' on the same key. The last row returned decides the final code and name.
            Dim newRows As DataRow() = tblTmpClassesProf.Select("CodProfAntigo = '" & CStr(row.Item("CodProf")) & "'")
            For Each newRow As DataRow In newRows
                'Update Original Table with new IDs
                SQL = "UPDATE Profissao_MISI SET CodProf = '" & Replace(newRow.Item("CodProfNovo").ToString(), "'", "''") & "', Profissao = '" & Replace(newRow.Item("NomeProfNovo").ToString(), "'", "''") & "' " &
                                "WHERE (PK_ProfissaoMISI = " & CInt(row.Item("PK_ProfissaoMISI")) & ")"
                ' Updates go to the live table while the loop reads the earlier snapshot, so one
                ' row's new code never triggers another remap within this pass.
                InovarMais.Core.SQL.X(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)
            Next
        Next

        'Ir buscar novamente dados da Tabela original
        SQL = "SELECT PK_ProfissaoMISI, CodProf, Profissao, Classe_id, IDWingaN, IDWingaT FROM Profissao_MISI "
        ' Rows inserted below are not added to this table. A code that appears twice in
        ' Tmp_Profissoes would therefore pass the check twice and be inserted twice.
        tblClassesProf = InovarMais.Core.SQL.Q(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)

        For Each row As DataRow In tblTmpProf.Rows
            ' Matching is on exact text, so '0110' and '110' count as different codes.
            Dim newRows As DataRow() = tblClassesProf.Select("CodProf = '" & CStr(row.Item("CodProf")) & "'")
            If newRows.Length = 0 Then
                'Inserir na tabela original
                SQL = "INSERT INTO Profissao_MISI (CodProf, Profissao, Classe_id, IDWingaN, IDWingaT) "
                ' Classe_id is the first two characters of the code, IDWingaN is the code as an
                ' integer, and IDWingaT is the code text. For example, '0110' gives Classe_id
                ' '01', IDWingaN 110 (the leading zero is lost) and IDWingaT '0110'. CInt throws
                ' if the code is not numeric. Mid returns the whole string when the code is
                ' shorter than two characters.
                SQL &= "VALUES ('" & Replace(row.Item("CodProf").ToString(), "'", "''") & "', '" & Replace(row.Item("NomeProf").ToString(), "'", "''") & "', '" & Replace(Mid(CStr(row.Item("CodProf")), 1, 2), "'", "''") & "', " & CInt(row.Item("CodProf")) & ", '" & Replace(row.Item("CodProf").ToString(), "'", "''") & "')"
                InovarMais.Core.SQL.X(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)
            End If
        Next
        ' Both staging tables are dropped in one batch. Any error there is swallowed, so the
        ' profession data already written stays in place.
        Try
            'DROP TABELA
            SQL = "DROP TABLE Tmp_RelacaoProfissoes; "
            SQL &= "DROP TABLE Tmp_Profissoes"
            InovarMais.Core.SQL.X(BdItem.MISI, SQL, InovarMais.Core.SQL.EmptyParam)
        Catch ex As Exception
        End Try

    End Sub

End Class
End Namespace
