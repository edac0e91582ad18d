Imports InovarMais.Avaliacoes.V2
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports ServiceStack.Text

Namespace LorroTix
Class Regular_2012208
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2015, 2, 5, 17, 0, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Order matters: add columns, default the instrument, fill teachers, then subject types, then
    ''' convert every grade. Each fill only touches rows still null, so later passes handle what
    ''' earlier ones left.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'A questão de valoração (Teste e  valor) deixa de ser necessário  informar manualmente valores e descrições, vamos passar a ter tabela aqui
        'Para carregar.. A logica de transformação para os novos valores percentuais tem que ser executada no momento
        CriaCampo("FK_TipoDisciplina", "P_ProfessorTeste", BDs.DataType.INT, Nothing)
        CriaCampo("FK_Professor", "P_ProfessorTeste", BDs.DataType.INT, Nothing)
        CriaCampo("Observacoes", "P_ProfessorTeste", BDs.DataType.VARCHAR_255, Nothing)
        CriaCampo("Peso", "P_ProfessorTeste", BDs.DataType.FLOAT, Nothing)
        CriaCampo("DescricaoInstrumento", "P_ProfessorTeste", BDs.DataType.VARCHAR_255, Nothing)
        CriaCampo("CodigoInstrumento", "P_ProfessorTeste", BDs.DataType.INT, Nothing)
        CriaCampo("FK_Dominio", "P_ProfessorTeste", BDs.DataType.INT, Nothing)

        'Isto serve apenas para testes ná réplica no que se importaram dados reais de uma escola para alteração dos seus valores
        SQL.X(BdItem.Inovar, " update  P_ProfessorTeste set CodigoInstrumento = 6 , DescricaoInstrumento = 'Teste' ,modifiedon = getdate() , modifiedby = '{0}' where DescricaoInstrumento is null  ".FormatWith(By()), SQL.EmptyParam)
        'preenchimento de professores, se provier de oferta passa a ser processado
        SQL.X(BdItem.Inovar, " update P_ProfessorTeste set P_ProfessorTeste.fk_professor =  op.FK_Professor ,modifiedon = getdate() , modifiedby = '{0}'    FROM P_ProfessorTeste p    inner join  M_OfertaProfessor op on PK_OfertaProfessor = FK_OfertaProfessor_unused   where FK_OfertaProfessor_unused is not null and p.fk_professor is null ".FormatWith(By()), SQL.EmptyParam)
        ' Only tests the offering join could not fill reach this per-row lookup, costing one query
        ' and one update per test.
        Dim dt As DataTable = SQL.Q(BdItem.Inovar, " select PK_ProfessorTeste, FK_Turma, FK_Disciplina, FK_GrupoOpcaoDisciplinar   from P_ProfessorTeste  where fk_professor is null ", SQL.EmptyParam)
        For Each dr As DataRow In dt.Rows
            Dim FK_Turma As Integer = dr.Try("FK_Turma", 0)
            Dim FK_Disciplina As Integer = dr.Try("FK_Disciplina", 0)
            Dim FK_GrupoOpcaoDisciplinar As Integer = dr.Try("FK_GrupoOpcaoDisciplinar", 0)
            Dim PK_ProfessorTeste As Integer = dr.Try("PK_ProfessorTeste", 0)
            'localiza um professor pela turma, podendo traz disparates quando este histórico abrange vários anos lectivos
            'tanto para já como não temos historico de professores  não há mais que fazer
            Dim FK_Professor As Integer = SQL.Q(BdItem.Inovar, " select fk_professor  from m_ofertaProfessor   join m_ofertaturno on fk_ofertaTurno = pk_ofertaturno  join m_ofertacurricular on fk_ofertacurricular = pk_ofertacurricular  join c_matrizcurricular on pk_matrizcurricular = fk_matrizcurricular  where fk_disciplina =  {0} and FK_Turma = {1} and FK_GrupoOpcaoDisciplinar = {2} and activo <> 0 ".FormatWith(FK_Disciplina, FK_Turma, FK_GrupoOpcaoDisciplinar), SQL.EmptyParam).FirstCell(Of Integer)(0)
            SQL.X(BdItem.Inovar, "update P_ProfessorTeste set fk_professor = {0} where pk_ProfessorTeste = {1}".FormatWith(FK_Professor, PK_ProfessorTeste), SQL.EmptyParam)
        Next
        'tipo disciplinas
        SQL.X(BdItem.Inovar, " update P_ProfessorTeste set P_ProfessorTeste.FK_TipoDisciplina = ctds.Fk_TipoDisciplina ,modifiedon = getdate() , modifiedby = '{0}'   FROM P_ProfessorTeste pt    join M_OfertaProfessor op on op.PK_OfertaProfessor = pt.FK_OfertaProfessor_unused   join M_OfertaTurno ot on op.FK_OfertaTurno = ot.PK_OfertaTurno   join M_OfertaCurricular oc on oc.PK_OfertaCurricular = ot.FK_OfertaCurricular   join C_CorrespondenciaTipoDisciplinasSecundario ctds on ctds.Fk_MatrizCurricular = oc.FK_MatrizCurricular   where pt.FK_OfertaProfessor_unused Is Not null And pt.Fk_TipoDisciplina Is null ".FormatWith(By()), SQL.EmptyParam)

        ' Derives a subject type per class, discipline and group through the curricular offering,
        ' for tests the offering-based update left untyped.
        Dim sql1 = "select distinct PK_Turma, m.FK_Disciplina, m.FK_GrupoOpcaoDisciplinar, c.Fk_TipoDisciplina   from P_ProfessorTeste p    join M_Turma on p.FK_Turma = PK_Turma    join M_OfertaCurricular o on PK_Turma = o.FK_Turma    join C_MatrizCurricular m on o.FK_MatrizCurricular = PK_MatrizCurricular    join C_CorrespondenciaTipoDisciplinasSecundario c on PK_MatrizCurricular = c.Fk_MatrizCurricular where  p.FK_TipoDisciplina is null"
        ' Because only null types are filled, when one combination yields several types the first
        ' row processed wins and the rest change nothing.
        Dim sql2 = " update P_ProfessorTeste set FK_TipoDisciplina = {0} ,modifiedon = getdate() , modifiedby = '{1}' where FK_Turma = {2} and FK_Disciplina = {3} and FK_GrupoOpcaoDisciplinar = {4} and FK_TipoDisciplina is null "

        'aqui estou a assumir que apenas existe um tipo de disciplina por matriz curricular, se houver mais a transformação deve ser pela disciplina (PK_MatrizCurricular, FK_Disciplina) e nao apenas pela matriz Curricular
        Dim dtMos As DataTable = SQL.Q(BdItem.Inovar, sql1, SQL.EmptyParam)
        For Each dr As DataRow In dtMos.Rows
            Dim PK_Turma As Integer = dr.Try("PK_Turma", 0)
            ' Rows lacking class, type or discipline are skipped; a zero option group is still
            ' used, since zero is a stored group value.
            If PK_Turma = 0 Then Continue For
            Dim Fk_TipoDisciplina As Integer = dr.Try("Fk_TipoDisciplina", 0)
            If Fk_TipoDisciplina = 0 Then Continue For
            Dim FK_GrupoOpcaoDisciplinar As Integer = dr.Try("FK_GrupoOpcaoDisciplinar", 0)
            Dim FK_Disciplina As Integer = dr.Try("FK_Disciplina", 0)
            If FK_Disciplina = 0 Then Continue For

            SQL.X(BdItem.Inovar, sql2.FormatWith(Fk_TipoDisciplina, By(), PK_Turma, FK_Disciplina, FK_GrupoOpcaoDisciplinar), SQL.EmptyParam)
        Next
        'se existem mais do que um tipo de disciplina por matriz curricular vamos ter que usar o processo manual e identifica-lo nas views.

        'Agora vamos trabalhar as diferentes bases que existiam (20, 100, 200)
        'V1-  vamos criar um interface de transformação dos pesos de (0 - 20 , 0 - 100, 0 - 200) para (0 - 100)   e  juntar a notas para esta nova base
        Dim apiAvaliacoes As New API(By())

        'Atenção a esta consulta não fica com os pesos apropriados devido ao historico,  temos que assumir que relevante é a ultima e assim obter cada teste de cada aluno nas configurações de peso das falhas, para assumir todos os meses ??
        Dim dtPs As DataTable = SQL.Q(BdItem.Inovar, " select  PK_ProfessorTeste," & vbTab & "FK_Professor ,  FK_Turma, FK_Aluno," & vbTab & "Nota," & vbTab & "Data, FK_TipoAvaliacao, " & vbTab & "AnoLectivo," & vbTab & "FK_Ano," & vbTab & "FK_Disciplina   from   P_ProfessorTeste  join P_ProfessorTesteNota  on FK_ProfessorTeste = PK_ProfessorTeste    join M_Turma  on FK_Turma = PK_Turma  ", SQL.EmptyParam)
        ' One assessment is written per grade row, so a test with many pupils yields one record
        ' each.
        For Each dr As DataRow In dtPs.Rows
            'examestestescriterios 
            Dim PK_ProfessorTeste As Integer = dr.Try("PK_ProfessorTeste", 0)
            'observação fk em vez de docente
            Dim FK_Professor As String = dr.Try("FK_Professor", 0).ToString
            Dim FK_Aluno As String = dr.Try("FK_Aluno", 0).ToString
            Dim AnoLectivo As String = dr.Try("AnoLectivo", 0).ToString
            Dim FK_Ano As String = dr.Try("FK_Ano", 0).ToString
            Dim FK_Disciplina As String = dr.Try("FK_Disciplina", 0).ToString
            ' The note stays as text; only numeric notes get a percentage, others count as 0.
            Dim Nota As String = dr.Try("Nota")
            Dim FK_TipoAvaliacao As Integer = dr.Try("FK_TipoAvaliacao", 0)
            Dim Data As Date = dr.Try(Of Date)("Data", Now())
            Dim FK_Turma As String = dr.Try("FK_Turma", 0).ToString 'precisamos de uma teste por cada aluno em cada turma e de pois combinar em duplicado, para se obter a notas de cada teste em cada turma
            Dim Descricao As String = Nota
            Dim Positiva As Boolean = False
            'a nota apenas fica positiva se a percentagem for > 50   e só os testes Quantitativo/ qualitativos tem identificador delimitador do que é ou não positivo
            'por simplificação de codigo e menos logica vou no final validar novamente a minusla criação deste, para nao ficar sujo na leitura deste codigo não é prioridade
            Dim PercentagemMinB100 As Double
            Dim PercentagemMaxB100 As Double
            ' Example: note 14 on base 20 gives 70; note 150 on base 200 gives 75. Minimum and
            ' maximum come from the same note and base.
            PercentagemMinB100 = ConversorBaseCem(If(IsNumeric(Nota), CDbl(Nota), 0), GetBase(FK_Ano, FK_TipoAvaliacao))
            PercentagemMaxB100 = ConversorBaseCem(If(IsNumeric(Nota), CDbl(Nota), 0), GetBase(FK_Ano, FK_TipoAvaliacao))

            ' só estaria a perder tempo e não quero
            If FK_TipoAvaliacao = 5 Then
                '' não podemos assumir se é ou não positivo, podendo apesar de tudo assumir isso pois apesar de tudo, estamos apenas em altura de reconfiguração, podendo actualmente não ser valido

                'como temos valor de Nota  temos que fazer a conversao de valor para descrição, temos que usar o nivel de ensino do ano corespondente
                Dim PK_NivelEnsino As Integer = SQL.Q(BdItem.ImportacaoConfiguracao, " SELECT  FK_NivelEnsino  FROM D_NomeAnoEscolar where pk_nomeanoescolar  = {0} ".FormatWith(FK_Ano), SQL.EmptyParam).FirstCell(Of Integer)(0)
                Dim dtDic As DataTable = SQL.Q(BdItem.Inovar, " select  distinct Valor Valor, Descricao Descricao, NotaPositiva NotaPositiva, Ordem Ordem, Activo Activo   from D_TabelaAvaliacaoQuantitativaQualitativa   join D_AvaliacaoQualitativaNivelEnsino on PK_TabelaAvaliacaoQuantitativaQualitativa = FK_TabelaAvaliacaoQuantitativaQualitativa   where FK_TipoAvaliacao = 5 and FK_Escola = 1 AND FK_NivelEnsino = {0} ".FormatWith(PK_NivelEnsino), SQL.EmptyParam)
                ' The note text must equal Valor exactly. With no match, the description stays the
                ' raw note and the grade stays non-positive.
                Dim drs As DataRow() = dtDic.Select("Valor = '{0}'".FormatWith(Nota))
                If drs.Count > 0 Then
                    Descricao = drs.First.Try("Descricao", Nota)
                    Positiva = drs.First.Try("NotaPositiva", False)
                End If
            Else
                ' Exactly half counts as positive: 10 of 20 gives 50.
                Positiva = PercentagemMinB100 >= 50
            End If

            Dim Oavaliacao As New Avaliacao()
            ' Activity and note are stored as JSON text; the activity holds only the test key.
            Oavaliacao.Actividade = CreateAtividade(PK_ProfessorTeste).ToJson
            Oavaliacao.Aluno = FK_Aluno
            Oavaliacao.AnoLectivo = AnoLectivo
            Oavaliacao.Ano = FK_Ano
            Oavaliacao.Disciplina = FK_Disciplina
            Oavaliacao.NotaValor = Nota
            ' The parameters are Descricao then Mencao, so the raw note fills Descricao and the
            ' looked-up text fills Mencao.
            Oavaliacao.NotaDescricao = CriaObjectoNotaParaBaseDados(Nota, Descricao, Positiva).ToJson
            Oavaliacao.Data = Data
            Oavaliacao.Professor = FK_Professor
            Oavaliacao.Turma = FK_Turma
            Oavaliacao.MinimoBase100 = PercentagemMinB100
            Oavaliacao.MaximoBase100 = PercentagemMaxB100
            apiAvaliacoes.GravarAvaliacao(Oavaliacao)
        Next

    End Sub
    ''' <summary>
    ''' Returns the full scale for a grade type: 2 gives 20, 3 gives 100, 4 gives 200, 6 gives 20
    ''' for the listed years and 100 otherwise. Type 5 and unknown types give 0.
    ''' </summary>
    Private Function GetBase(idAno As Integer, tipoAvaliacao As Integer) As Integer
        'não usamos a importação pois resultaria em erro com todas as escolas sem a médula que significaria que as escolas académicas não teria este update ( 8,20 teria que ser substituido para 10,50 e assim por diante
        If tipoAvaliacao = 5 Then Return 0
        Dim anoIdades() As Integer = {33, 34, 35, 5, 48, 49, 50, 51, 52, 53, 54, 55, 56, 57, 58, 59, 60, 61, 62}
        Dim ano6_9 As Boolean = anoIdades.Contains(idAno)
        If tipoAvaliacao = 6 And ano6_9 Then Return 20
        If tipoAvaliacao = 6 And Not ano6_9 Then Return 100
        If tipoAvaliacao = 2 Then Return 20
        If tipoAvaliacao = 3 Then Return 100
        'para estar no mesmo grupo que o percentual
        If tipoAvaliacao = 4 Then Return 200
        Return 0
    End Function

    ''' <summary>
    ''' Scales to 0 to 100 as 100 * value / base; base 0 returns 0 instead of dividing by zero.
    ''' </summary>
    Private Function ConversorBaseCem(value As Double, fromBase As Integer) As Double
        If fromBase = 0 Then Return 0
        Return 100 * value / fromBase
    End Function
    ''' <summary>
    ''' Property names become the JSON keys stored with each assessment, so renaming them changes
    ''' the stored format.
    ''' </summary>
    Private Class Nota
        Public Property Mencao As String
        Public Property Descricao As String
        Public Property Positiva As Boolean
    End Class
    Private Class InstrumentoAvaliacao
        Public Property IDInstrumentoAvaliacao As Integer
    End Class
    Private Shared Function CriaObjectoNotaParaBaseDados(Descricao As String, Mencao As String, Positiva As Boolean) As Nota
        Return New Nota() With {
                .Descricao = Descricao,
                .Mencao = Mencao,
                .Positiva = Positiva
            }
    End Function

    Private Shared Function CreateAtividade(id As Integer) As InstrumentoAvaliacao
        Return New InstrumentoAvaliacao() With {
        .IDInstrumentoAvaliacao = id}
    End Function

    Public Overrides Function Version() As String
        Return "2012.208"
    End Function
End Class
End Namespace
