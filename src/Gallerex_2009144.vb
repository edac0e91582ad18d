' Update step that links each student textbook row in ME_ManualEscolarAluno to a
' ME_ManualEscolarAnoLetivo row through the new column FK_ManualEscolarAnoLetivo, then renames the
' old FK_ManualEscolar column. AtualizaLinhas preloads existing links keyed "manual#school" and
' maps classes to schools, using the Escola database for general enrolments and the Profissional
' database for professional ones. It then walks every candidate/textbook row. For each row,
' AtualizarColuna takes the link id from the dictionary or, failing that, from
' VerificaManualRelacao, which may insert a link and add it to the shared dictionary so later rows
' reuse it.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Gallerex_2009144
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Cria Campo se não existir
        CriaCampo("FK_ManualEscolarAnoLetivo", "ME_ManualEscolarAluno", "INT", 0)

        ' The fill must run before the rename below, because its query reads m.FK_ManualEscolar by
        ' its current name.
        AtualizaLinhas()
        AlteraNomeCampoNaTabela("ME_ManualEscolarAluno", "FK_ManualEscolar", "FK_ManualEscolar_Unused")

    End Sub

    Public Sub AtualizaLinhas()
        Dim DicManuais As Dictionary(Of String, Integer) = CriaDicionarioManualEscolasAnoLetivo()
        ' With no existing links no row is filled, but ChildRun still performs the rename
        ' afterwards.
        If DicManuais.Count = 0 Then Exit Sub

        Dim ListaTurmas As List(Of Integer) = DaListaTurmas() ' Turmas Galmelio Alunos
        Dim ListaTurmasProf As List(Of Integer) = DaListaTurmasProf() ' Turmas Galmelio Profissional

        ' Tabela de Turmas/Escolas - Galmelio Alunos
        Dim DicTurmasEscolas As Dictionary(Of Integer, Integer) = CriarDicionarioEscolas(ListaTurmas)
        ' Tabela de Turmas/Escolas - Galmelio Profissional
        Dim DicTurmasEscolasProf As Dictionary(Of Integer, Integer) = CriarDicionarioEscolasProfissional(ListaTurmasProf)
        ' If both maps are empty, no class can be resolved to a school, so nothing is updated.
        If DicTurmasEscolas.Count = 0 And DicTurmasEscolasProf.Count = 0 Then Exit Sub

        Dim StrSQL As String = "select c.FK_turma as FK_Turma,m.PK_ManualEscolarAluno as PK_ManualEscolarAluno,c.MatriculaGalmelioAlunos as MatriculaGalmelioAlunos,c.MatriculaGalmelioProfissional as MatriculaGalmelioProfissional,m.FK_ManualEscolar as FK_ManualEscolar,c.AnoLectivo as AnoLectivo,c.PK_Candidatura as PK_Candidatura from S_Candidaturas c inner join ME_ManualEscolarAluno m on m.FK_Candidatura=c.PK_Candidatura"
        Dim TB As DataTable = SQL.Q(BdItem.Galmelio2000b, StrSQL, SQL.EmptyParam)

        For Each dr As DataRow In TB.Rows
            Dim PkManEscAluno As Integer = dr.Try("PK_ManualEscolarAluno", 0%)
            Dim IdManual As Integer = dr.Try("FK_ManualEscolar", 0%)
            Dim IdTurma As Integer = dr.Try("FK_Turma", 0%)

            Dim MatGalmelioProfissional As Boolean = dr.Try(Of Boolean)("MatriculaGalmelioProfissional", False)
            ' A missing year defaults to a fixed year, which is used if a new link must be
            ' inserted.
            Dim AnoLetivo As Integer = dr.Try("AnoLectivo", 2013%)
            Dim IdEscolaAgrup As Integer = -1

            ' Professional enrolments use the Profissional map. When that map is empty they fall
            ' through to the general map below, as do all other rows.
            If MatGalmelioProfissional And DicTurmasEscolasProf.Count > 0 Then
                ' Recebe Id Escola
                If Not DicTurmasEscolasProf.TryGetValue(IdTurma, IdEscolaAgrup) Then IdEscolaAgrup = -1 ' Recebe Id Escola Agrupamento
                ' TryGetValue sets the value to 0 on a miss, so the line above resets it to -1 and
                ' only found classes pass this check. A found school of 0 still passes and may be
                ' resolved by VerificaManualRelacao.
                If IdManual > 0 And IdEscolaAgrup >= 0 Then
                    ' The key format matches the preloaded dictionary; for example, manual 12 at
                    ' school 3 gives "12#3".
                    Dim KeyDic As String = IdManual & "#" & IdEscolaAgrup
                    AtualizarColuna(DicManuais, KeyDic, PkManEscAluno, AnoLetivo, IdManual, IdEscolaAgrup, True)
                End If
            Else
                ' Without general class mappings the row cannot be resolved and is left as it is.
                If DicTurmasEscolas.Count = 0 Then Continue For
                ' Recebe Id Escola e Id Escola Agrupamento
                If Not DicTurmasEscolas.TryGetValue(IdTurma, IdEscolaAgrup) Then IdEscolaAgrup = -1
                If IdManual > 0 And IdEscolaAgrup >= 0 Then
                    Dim KeyDic As String = IdManual & "#" & IdEscolaAgrup
                    AtualizarColuna(DicManuais, KeyDic, PkManEscAluno, AnoLetivo, IdManual, IdEscolaAgrup, False)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes the link id into one student textbook row. A dictionary hit is used directly; on a
    ''' miss TryGetValue leaves IdRelacao at 0 and the database is consulted. If no id above 0 is
    ''' found, the row is left unchanged; otherwise its audit columns are also stamped with the
    ''' update label.
    ''' </summary>
    Private Sub AtualizarColuna(ByVal DicManuais As Dictionary(Of String, Integer), ByVal Chave As String, ByVal IdManualEscolarAluno As Integer, ByVal AnoLetivo As Integer, ByVal IdManual As Integer, ByVal IdEscola As Integer, ByVal Profissional As Boolean)
        Dim IdRelacao As Integer = 0
        Dim StrSQLUpdate As String
        ' Verifica se ja existe a chave no dicionario
        DicManuais.TryGetValue(Chave, IdRelacao)
        If IdRelacao = 0 Then
            ' Não, verificar na Base de Dados
            IdRelacao = VerificaManualRelacao(IdManual, IdEscola, AnoLetivo, DicManuais, Profissional)
        End If

        If IdRelacao > 0 Then
            StrSQLUpdate = "update ME_ManualEscolarAluno set FK_ManualEscolarAnoLetivo=" & IdRelacao & ",CreatedOn=GETDATE(),CreatedBy='Atualização Gallerex 2009.144',ModifiedOn=GETDATE(),ModifiedBy='Atualização Gallerex 2009.144' where PK_ManualEscolarAluno=" & IdManualEscolarAluno
            SQL.X(BdItem.Galmelio2000b, StrSQLUpdate, SQL.EmptyParam)
        End If
    End Sub

    ''' <summary>
    ''' Returns the link id for a manual and school, or 0 when the manual has no link rows at all. A
    ''' school of 0 is replaced by the first linked school that is not 0, taking that row's id. If
    ''' the pair is still absent, it inserts an active link with the given year and Profissional
    ''' flag, reads the new id back and caches it. If the pair already exists and no row was picked
    ''' above, the result stays 0.
    ''' </summary>
    Public Function VerificaManualRelacao(ByVal IdManual As Integer, ByVal IdEscola As Integer, ByVal AnoLetivo As Integer, ByVal DicManuais As Dictionary(Of String, Integer), Profissional As Boolean) As Integer
        Dim Activo As Integer = 1
        Dim PkManualEscolarAno As Integer = 0
        Dim StrSQL As String = "select PK_ManualEscolarAnoLetivo, FK_EscolaAgrupamento from ME_ManualEscolarAnoLetivo where FK_ManualEscolar=" & IdManual & " GROUP BY PK_ManualEscolarAnoLetivo, FK_EscolaAgrupamento"
        Dim TB As DataTable = SQL.Q(BdItem.Galmelio2000c, StrSQL, SQL.EmptyParam)

        If TB.Rows.Count > 0 Then
            ' Verifica se ha Escola para o manual
            If IdEscola = 0 Then
                ' DataTable.Select filters rows already read, so no extra query runs; if every
                ' link has school 0, IdEscola stays 0.
                Dim Rows() As DataRow = TB.Select("FK_EscolaAgrupamento <> 0")
                For Each dr As DataRow In Rows
                    ' Foi encontrada uma Escola - Insere no Manual e a primeira escola que encontrar
                    IdEscola = dr.Try("FK_EscolaAgrupamento", 0%)
                    PkManualEscolarAno = dr.Try("PK_ManualEscolarAnoLetivo", 0%)
                    Exit For
                Next
            End If

            ' Verifica que a Escola existe
            StrSQL = "select FK_ManualEscolar,FK_EscolaAgrupamento from ME_ManualEscolarAnoLetivo where FK_ManualEscolar=" & IdManual & " and FK_EscolaAgrupamento=" & IdEscola
            Dim TB2 As DataTable = SQL.Q(BdItem.Galmelio2000c, StrSQL, SQL.EmptyParam)
            ' Se não existe, cria ligação.
            If TB2.Rows.Count = 0 Then
                ' IIf turns the Profissional flag into 1 or 0, and Recorrente is always written as
                ' 0.
                Dim StrInsere As String = "insert into ME_ManualEscolarAnoLetivo (AnoLectivo,FK_ManualEscolar,FK_EscolaAgrupamento,Ativo,Profissional,Recorrente,CreatedBy,CreatedOn,ModifiedOn,ModifiedBy) values({0},{1},{2},{3},{4},0,'Atualização Gallerex 2009.144',GETDATE(),GETDATE(),'Atualização Gallerex 2009.144'); ".FormatWith(AnoLetivo, IdManual, IdEscola, Activo, IIf(Profissional, 1, 0))
                SQL.X(BdItem.Galmelio2000c, StrInsere, SQL.EmptyParam)

                ' The new id is read back by year, manual, school and Ativo=1; if several rows
                ' match, the first one returned is taken.
                Dim StrSelect As String = "select PK_ManualEscolarAnoLetivo from ME_ManualEscolarAnoLetivo where AnoLectivo={0} and FK_ManualEscolar={1} and FK_EscolaAgrupamento={2} and Ativo=1".FormatWith(AnoLetivo, IdManual, IdEscola)
                Dim TB3 As DataTable = SQL.Q(BdItem.Galmelio2000c, StrSelect, SQL.EmptyParam)
                If TB3.Rows.Count > 0 Then
                    PkManualEscolarAno = TB3.Rows(0).Item(0)
                    Dim ChaveDic As String = IdManual & "#" & IdEscola
                    ' The key may already be present from an earlier cache; in that case the first
                    ' id stays.
                    If Not DicManuais.ContainsKey(ChaveDic) Then
                        DicManuais.Add(ChaveDic, PkManualEscolarAno)
                    End If
                End If

            End If

        End If
        Return PkManualEscolarAno
    End Function

    ''' <summary>
    ''' Returns the distinct classes of candidates with MatriculaGalmelioAlunos = 1 that have at
    ''' least one textbook row, or an empty list when there are none.
    ''' </summary>
    Private Function DaListaTurmas() As List(Of Integer)
        Dim List As New List(Of Integer)
        Dim StrSQL As String = "SELECT c.FK_Turma as FK_Turma FROM S_Candidaturas c inner join ME_ManualEscolarAluno m on m.FK_Candidatura=c.PK_Candidatura  where c.MatriculaGalmelioAlunos = 1  group by c.FK_Turma"
        Dim TB As DataTable = SQL.Q(BdItem.Galmelio2000b, StrSQL, SQL.EmptyParam)
        If TB.Rows.Count > 0 Then
            List = DataTables.Distinct(Of Integer)(TB.Select(), "FK_Turma").ToList
        End If
        Return List
    End Function

    ''' <summary>
    ''' Same as DaListaTurmas, but for MatriculaGalmelioProfissional = 1.
    ''' </summary>
    Private Function DaListaTurmasProf() As List(Of Integer)
        Dim List As New List(Of Integer)
        Dim StrSQL As String = "SELECT c.FK_Turma as FK_Turma FROM S_Candidaturas c inner join ME_ManualEscolarAluno m on m.FK_Candidatura=c.PK_Candidatura  where c.MatriculaGalmelioProfissional = 1  group by c.FK_Turma"
        Dim TB As DataTable = SQL.Q(BdItem.Galmelio2000b, StrSQL, SQL.EmptyParam)
        If TB.Rows.Count > 0 Then
            List = DataTables.Distinct(Of Integer)(TB.Select(), "FK_Turma").ToList
        End If
        Return List
    End Function

    ''' <summary>
    ''' Maps each class to its FK_Escola from M_Turma in the Escola database, keeping the first
    ''' school for a repeated class. An empty input returns an empty map without querying, which
    ''' avoids an empty IN list.
    ''' </summary>
    Private Function CriarDicionarioEscolas(ByVal ListaIdsTurmas As List(Of Integer)) As Dictionary(Of Integer, Integer)
        Dim DicT As New Dictionary(Of Integer, Integer)

        If ListaIdsTurmas.Count = 0 Then Return DicT

        Dim Separado As String = String.Join(",", ListaIdsTurmas)
        Dim StrSQL As String = "SELECT PK_Turma, FK_Escola FROM M_Turma where PK_Turma in (" & Separado & ")"
        Dim TB As DataTable = SQL.Q(BdItem.Escola, StrSQL, SQL.EmptyParam)

        For Each dr As DataRow In TB.Rows
            Dim IdTurma As Integer = dr.Try("PK_Turma", 0%)
            Dim IdEscola As Integer = dr.Try("FK_Escola", 0%)
            If Not DicT.ContainsKey(IdTurma) Then DicT.Add(IdTurma, IdEscola)
        Next

        Return DicT

    End Function

    ''' <summary>
    ''' Like CriarDicionarioEscolas, but reads FK_EscolaAgrupamento from the Profissional database.
    ''' If the query or the reading throws, it returns the map built so far, which may be empty.
    ''' </summary>
    Private Function CriarDicionarioEscolasProfissional(ByVal ListaIdsTurmasProf As List(Of Integer)) As Dictionary(Of Integer, Integer)
        Dim DicT As New Dictionary(Of Integer, Integer)

        If ListaIdsTurmasProf.Count = 0 Then Return DicT

        Dim Separado As String = String.Join(",", ListaIdsTurmasProf)
        Dim StrSQL As String = "SELECT PK_Turma, FK_EscolaAgrupamento FROM M_Turma where PK_Turma in (" & Separado & ")"
        Try
            Dim TB As DataTable = SQL.Q(BdItem.Profissional, StrSQL, SQL.EmptyParam)

            For Each dr As DataRow In TB.Rows
                Dim IdTurma As Integer = dr.Try("PK_Turma", 0%)
                Dim IdEscola As Integer = dr.Try("FK_EscolaAgrupamento", 0%)
                If Not DicT.ContainsKey(IdTurma) Then DicT.Add(IdTurma, IdEscola)
            Next
            Return DicT
        Catch ex As Exception
            Return DicT
        End Try

    End Function

    ''' <summary>
    ''' Preloads existing links as "manual#school" → PK_ManualEscolarAnoLetivo. The year is not part
    ''' of the key, so the first row read wins when a pair has several years. Rows with a key of 0
    ''' are skipped, so every cached value is above 0.
    ''' </summary>
    Private Function CriaDicionarioManualEscolasAnoLetivo() As Dictionary(Of String, Integer)
        Dim DicR As New Dictionary(Of String, Integer)
        Dim StrSQL As String = "SELECT PK_ManualEscolarAnoLetivo,AnoLectivo,FK_ManualEscolar,FK_EscolaAgrupamento,Profissional,Recorrente FROM ME_ManualEscolarAnoLetivo"
        Dim TB As DataTable = SQL.Q(BdItem.Galmelio2000c, StrSQL, SQL.EmptyParam)

        For Each dr As DataRow In TB.Rows
            Dim PkManualEscolar As Integer = dr.Try("PK_ManualEscolarAnoLetivo", 0%)
            Dim IdManual As Integer = dr.Try("FK_ManualEscolar", 0%)
            Dim IdEscolaAgrupamento As Integer = dr.Try("FK_EscolaAgrupamento", 0%)
            Dim ChaveDic As String = IdManual & "#" & IdEscolaAgrupamento

            If PkManualEscolar > 0 Then
                If Not DicR.ContainsKey(ChaveDic) Then DicR.Add(ChaveDic, PkManualEscolar)
            End If
        Next
        Return DicR
    End Function

    Public Overrides Function Version() As String
        Return "2009.144"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Galmelio2000b
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 7, 17, 10, 42, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

End Class

End Namespace
