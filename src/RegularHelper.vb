Namespace LorroTix
''' <summary>
''' Base of the Regular_* update steps on the Regular (Ensino Básico) database. MotherRun skips a
''' version already in D_Versao and records it only after ChildRun returns. The curriculum helpers
''' write subjects (C_Disciplina), courses (C_Curso), matrices (C_MatrizCurricular) and their yearly
''' distributions (C_DistribuicaoCurricular), in the shape of the old ActualizacaoService helpers.
''' </summary>
Friend MustInherit Class RegularHelper : Inherits DBHelper

    ''' <summary>The D_NomeAnoEscolar keys of the degree years (level 45), written as FK_Ano.</summary>
    Enum AnoLicenciatura
        Primeiro = 98
        Segundo = 99
        Terceiro = 100
        Quarto = 107
    End Enum

    Private Const BdRegular As BdItem = BdItem.Regular
    ''' <summary>Set by MotherRun; the school of D_Versao and of most rows these helpers write.</summary>
    Private Shared _pkEscola As Integer
    ''' <summary>
    ''' Recorded versions, read once per school from D_Versao and kept in step by GravaVersao.
    ''' </summary>
    Private Shared Versoes As HashSet(Of String)

    MustOverride Sub ChildRun(pkEscola As Integer)
    MustOverride Function Version() As String

    Sub New()
        MyBase.New(BdRegular)
    End Sub

#Region "Run"
    Sub MotherRun(pkEscola As Integer)
        If pkEscola <> _pkEscola Then Versoes = Nothing
        _pkEscola = pkEscola
        If VerificaVersaoJaExiste(Version()) Then Exit Sub
        ChildRun(pkEscola)
        ' Recorded only when ChildRun returns: a failed step runs again next time.
        GravaVersao(Version())
    End Sub

    ''' <summary>For version "2012.223" this gives "INOVAR+AZ 2012.223".</summary>
    Function By() As String
        Return "INOVAR+AZ {0}".FormatWith(Version())
    End Function

    Private Shared Function VerificaVersaoJaExiste(versao As String) As Boolean
        If Versoes Is Nothing Then
            Versoes = New HashSet(Of String)(SQL.Q(BdRegular, "SELECT Versao FROM D_Versao WHERE FK_Escola = @escola", SQL.Parameter("escola", _pkEscola)).ColumnAsList(Of String)())
        End If
        Return Versoes.Contains(versao)
    End Function

    Private Shared Sub GravaVersao(versao As String)
        If VerificaVersaoJaExiste(versao) Then Exit Sub
        SQL.X(BdRegular, "INSERT INTO D_Versao (FK_Escola, Versao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@escola, @versao, GETDATE(), 'INOVAR+AZ', GETDATE(), 'INOVAR+AZ')", SQL.Parameter("escola", _pkEscola), SQL.Parameter("versao", versao))
        Versoes.Add(versao)
    End Sub
#End Region

#Region "Disciplinas"
    ''' <summary>Creates the subject with the given key unless that key exists.</summary>
    Sub CriaDisciplina(pkDisciplina As Integer, nome As String, reduzido As String, sigla As String, oficial As Integer, naoEditavel As Boolean)
        SQL.X(BdRegular, "IF NOT EXISTS (SELECT PK_Disciplina FROM C_Disciplina WHERE PK_Disciplina = @pk) BEGIN SET IDENTITY_INSERT C_Disciplina ON; " &
              "INSERT INTO C_Disciplina (PK_Disciplina, NomeExtenso, NomeReduzido, Sigla, Oficial, NaoEditavel, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@pk, @nome, @reduzido, @sigla, @oficial, @naoEditavel, GETDATE(), @by, GETDATE(), @by); " &
              "SET IDENTITY_INSERT C_Disciplina OFF END",
              SQL.Parameter("pk", pkDisciplina), SQL.Parameter("nome", If(nome, "")), SQL.Parameter("reduzido", If(reduzido, "")), SQL.Parameter("sigla", If(sigla, "")),
              SQL.Parameter("oficial", oficial), SQL.Parameter("naoEditavel", naoEditavel), SQL.Parameter("by", By()))
    End Sub

    Sub CorrigeNomeDisciplina(pkDisciplina As Integer, nome As String)
        SQL.X(BdRegular, "UPDATE C_Disciplina SET NomeExtenso = @nome, ModifiedOn = GETDATE(), ModifiedBy = @by WHERE PK_Disciplina = @pk", SQL.Parameter("nome", nome), SQL.Parameter("by", By()), SQL.Parameter("pk", pkDisciplina))
    End Sub

    ''' <summary>The key of the subject with this full name, or 0.</summary>
    Function GetIDDisciplinaSeExistir(nome As String) As Integer
        Return SQL.Q(BdRegular, "SELECT PK_Disciplina FROM C_Disciplina WHERE NomeExtenso = @nome", SQL.Parameter("nome", nome)).FirstCell(Of Integer)(0)
    End Function

    Function ExisteDisciplinaNomeIgual(nome As String) As Boolean
        Return GetIDDisciplinaSeExistir(nome) <> 0
    End Function

    Function ExisteDisciplinaIDIgual(pkDisciplina As Integer) As Boolean
        Return SQL.Q(BdRegular, "SELECT PK_Disciplina FROM C_Disciplina WHERE PK_Disciplina = @pk", SQL.Parameter("pk", pkDisciplina)).Rows.Count > 0
    End Function
#End Region

#Region "Cursos"
    Function GetIdsCursoPeloCodigoInterno(codigoInterno As Integer) As List(Of Integer)
        Return SQL.Q(BdRegular, "SELECT PK_Curso FROM C_Curso WHERE Codigo_Interno = @codigo", SQL.Parameter("codigo", codigoInterno)).ColumnAsList(Of Integer)()
    End Function

    Function VerificaSeCursoExiste(codigoInterno As Integer) As Boolean
        Return GetIdsCursoPeloCodigoInterno(codigoInterno).Count > 0
    End Function

    ''' <summary>
    ''' Inserts a course unless one with this Codigo_Interno exists. True when it inserted one, and
    ''' the callers add its matrix rows only then.
    ''' </summary>
    Private Function CriaCurso(nome As String, decretoLei As String, fkEscola As Integer, fkNivelEnsino As Integer, oficial As Boolean, fkTipoAvaliacao As Integer, fkCEFAreaFormacao As Integer,
                               codigoInterno As Integer, saidaProfissional As String, acores As Integer, anoInicio As Integer, anoFim As Integer, Optional comUC As Boolean = False) As Boolean
        If VerificaSeCursoExiste(codigoInterno) Then Return False
        ' CursoComUC only exists from step 2012.492 on, so only the UC courses name it.
        SQL.X(BdRegular, "INSERT INTO C_Curso (Nome, Abreviatura, FK_Escola, DecretoLei, FK_NivelEnsino, CursoOficial, FK_TipoAvaliacao, FK_CEFAreaFormacao, Codigo_Interno, SaidaProfissional, CurriculoAcores, AnoLectivoInicio, AnoLectivoFim, " &
              If(comUC, "CursoComUC, ", "") & "CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@nome, '', @escola, @decreto, @nivel, @oficial, @tipo, @area, @codigo, @saida, @acores, @inicio, @fim, " &
              If(comUC, "1, ", "") & "GETDATE(), @by, GETDATE(), @by)",
              SQL.Parameter("nome", If(nome, "")), SQL.Parameter("escola", fkEscola), SQL.Parameter("decreto", If(decretoLei, "")), SQL.Parameter("nivel", fkNivelEnsino), SQL.Parameter("oficial", oficial),
              SQL.Parameter("tipo", fkTipoAvaliacao), SQL.Parameter("area", fkCEFAreaFormacao), SQL.Parameter("codigo", codigoInterno), SQL.Parameter("saida", If(saidaProfissional, "")),
              SQL.Parameter("acores", acores), SQL.Parameter("inicio", anoInicio), SQL.Parameter("fim", anoFim), SQL.Parameter("by", By()))
        Return True
    End Function

    Function CriaCurriculoOficial(curso As String, decretoLei As String, fkNivelEnsino As Integer, fkTipoAvaliacao As Integer, codigoInterno As Integer, acores As Boolean, anoLectivoInicio As Integer, anoLectivoFim As Integer) As Boolean
        Return CriaCurso(curso, decretoLei, _pkEscola, fkNivelEnsino, True, fkTipoAvaliacao, 0, codigoInterno, "", If(acores, 1, 0), anoLectivoInicio, anoLectivoFim)
    End Function

    ''' <summary>codigoMISI is not stored: the old CEF helper left it out of C_Curso too.</summary>
    Function CriaCurriculosCEF(curso As String, saidaProfissional As String, fkCEFAreaFormacao As Integer, codigoInterno As Integer, fkNivelEnsino As Integer, codigoMISI As Integer,
                               fkTipoAvaliacao As Integer, acores As Integer, cursoOficial As Boolean, decretoLei As String) As Boolean
        Return CriaCurso(curso, decretoLei, _pkEscola, fkNivelEnsino, cursoOficial, fkTipoAvaliacao, fkCEFAreaFormacao, codigoInterno, saidaProfissional, acores, 0, 0)
    End Function

    ''' <summary>A CEF course built of UCs: the area name goes to SaidaProfissional, its code to FK_CEFAreaFormacao.</summary>
    Function CriaCurriculosCEF_UC(area As String, curso As String, codigoArea As Integer, codigoInterno As Integer, fkNivelEnsino As Integer, codigoMISI As Integer,
                                  fkTipoAvaliacao As Integer, acores As Integer, cursoOficial As Boolean, decretoLei As String) As Boolean
        Return CriaCurso(curso, decretoLei, _pkEscola, fkNivelEnsino, cursoOficial, fkTipoAvaliacao, codigoArea, codigoInterno, area, acores, 0, 0, True)
    End Function

    Function CriarCursoProfissionalizante(area As String, curso As String, codigoInterno As Integer, fkNivelEnsino As Integer) As Boolean
        Return CriaCurso(curso, "", _pkEscola, fkNivelEnsino, True, 1, 0, codigoInterno, area, 0, 0, 0)
    End Function

    ''' <summary>A degree course (level 45), assessed with type 2, which step 2012.229 makes available there.</summary>
    Function CriaCurriculoLicenciatura(curso As String, saidaProfissional As String, codigoInterno As Integer) As Boolean
        Return CriaCurso(curso, "", _pkEscola, 45, True, 2, 0, codigoInterno, saidaProfissional, 0, 0, 0)
    End Function

    ''' <summary>A secondary course (level 5, type 2) of school 1; its key, existing or new.</summary>
    Function CriaCursoSecundario(curso As String, decretoLei As String, codigoInterno As Integer) As Integer
        CriaCurso(curso, decretoLei, 1, 5, True, 2, 0, codigoInterno, "", 0, 0, 0)
        Return GetIdsCursoPeloCodigoInterno(codigoInterno).FirstOrDefault()
    End Function

    ''' <summary>Closes the official courses with these internal codes after the school year anoLectivoFim.</summary>
    Sub DesactivaCursoOficial(anoLectivoFim As Integer, codigosInternos As IEnumerable(Of Integer))
        Dim ps As New List(Of SqlClient.SqlParameter) From {SQL.Parameter("fim", anoLectivoFim), SQL.Parameter("by", By())}
        For Each c In codigosInternos
            ps.Add(SQL.Parameter("c" & ps.Count, c))
        Next
        If ps.Count = 2 Then Exit Sub
        SQL.X(BdRegular, "UPDATE C_Curso SET AnoLectivoFim = @fim, ModifiedOn = GETDATE(), ModifiedBy = @by WHERE CursoOficial <> 0 AND Codigo_Interno IN (" &
              String.Join(", ", ps.Skip(2).Select(Function(p) p.ParameterName)) & ")", 30, ps)
    End Sub

    ''' <summary>Links every value of the assessment type to the level, skipping the values already linked.</summary>
    Sub DisponibilizaTipoDeAvaliacaoPara(fkNivelEnsino As Integer, fkTipoAvaliacao As Integer)
        SQL.X(BdRegular, "INSERT INTO D_AvaliacaoQualitativaNivelEnsino (FK_TabelaAvaliacaoQuantitativaQualitativa, FK_NivelEnsino, CreatedOn, CreatedBy) " &
              "SELECT PK_TabelaAvaliacaoQuantitativaQualitativa, @nivel, GETDATE(), @by FROM D_TabelaAvaliacaoQuantitativaQualitativa t WHERE FK_TipoAvaliacao = @tipo " &
              "AND NOT EXISTS (SELECT * FROM D_AvaliacaoQualitativaNivelEnsino a WHERE a.FK_NivelEnsino = @nivel AND a.FK_TabelaAvaliacaoQuantitativaQualitativa = t.PK_TabelaAvaliacaoQuantitativaQualitativa)",
              SQL.Parameter("nivel", fkNivelEnsino), SQL.Parameter("by", By()), SQL.Parameter("tipo", fkTipoAvaliacao))
    End Sub
#End Region

#Region "Matrizes"
    ''' <summary>
    ''' Adds the subject at the end of the matrix of the course with this internal code, then one
    ''' distribution row per school year of the course's level (D_NomeAnoEscolar), with the hours of
    ''' carga by position (0 past its end). fkTipoAvaliacao 0 takes the course's own type. Returns the
    ''' new matrix key, or 0 when no course has the code.
    ''' </summary>
    Function CriaMatrizEDistribuicaoCurricular(codigoInterno As Integer, fkDisciplina As Integer, fkGrupoOpcao As Integer, categoria As String, subCategoria As String, cargaTotal As Integer, carga As IEnumerable(Of Double), Optional fkTipoAvaliacao As Integer = 0) As Integer
        Dim curso = SQL.Q(BdRegular, "SELECT PK_Curso, FK_NivelEnsino, FK_TipoAvaliacao FROM C_Curso WHERE Codigo_Interno = @codigo", SQL.Parameter("codigo", codigoInterno))
        If curso.Rows.Count = 0 Then Return 0
        Dim pkCurso As Integer = curso.Rows(0).Try("PK_Curso", 0)
        If fkTipoAvaliacao = 0 Then fkTipoAvaliacao = curso.Rows(0).Try("FK_TipoAvaliacao", 0)

        Dim pkMatriz = SQL.I(BdRegular, "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, MostraDisciplinaNaPauta, DisciplinaActiva, CreatedOn, CreatedBy) " &
                             "SELECT @curso, ISNULL(MAX(Ordem), 0) + 1, @disciplina, @categoria, @subCategoria, @grupo, @cargaTotal, 1, 1, GETDATE(), @by FROM C_MatrizCurricular WHERE FK_Curso = @curso",
                             {SQL.Parameter("curso", pkCurso), SQL.Parameter("disciplina", fkDisciplina), SQL.Parameter("categoria", If(categoria, "")), SQL.Parameter("subCategoria", If(subCategoria, "")),
                              SQL.Parameter("grupo", fkGrupoOpcao), SQL.Parameter("cargaTotal", cargaTotal), SQL.Parameter("by", By())})

        Dim anos = SQL.Q(BdItem.Ident, "SELECT PK_NomeAnoEscolar FROM D_NomeAnoEscolar WHERE FK_NivelEnsino = @nivel ORDER BY PK_NomeAnoEscolar", SQL.Parameter("nivel", curso.Rows(0).Try("FK_NivelEnsino", 0))).ColumnAsList(Of Integer)()
        If anos.Count = 0 Then Return pkMatriz
        Dim horas = If(carga, New Double() {}).ToList()
        Dim ps As New List(Of SqlClient.SqlParameter) From {SQL.Parameter("matriz", pkMatriz), SQL.Parameter("escola", _pkEscola), SQL.Parameter("tipo", fkTipoAvaliacao), SQL.Parameter("by", By())}
        Dim lote As New Text.StringBuilder
        For i = 0 To anos.Count - 1
            lote.Append("INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy) VALUES (@matriz, @escola, @ano{0}, {1}, @tipo, @carga{0}, GETDATE(), @by); ".FormatWith(i, i + 1))
            ps.Add(SQL.Parameter("ano" & i, anos(i)))
            ps.Add(SQL.Parameter("carga" & i, If(i < horas.Count, horas(i), 0.0)))
        Next
        SQL.X(BdRegular, lote.ToString(), 30, ps)
        Return pkMatriz
    End Function

    Sub CriaMatrizEDistribuicaoCurricularLicenciatura(codigoInterno As Integer, fkDisciplina As Integer, fkGrupoOpcao As Integer, tipo As String, caracteristicas As String, horasSemanais As Double, ano As AnoLicenciatura, semestre As Integer, ects As Double)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(codigoInterno, fkDisciplina, fkGrupoOpcao, tipo, caracteristicas, horasSemanais, ano, semestre, ects, _pkEscola)
    End Sub

    ''' <summary>A secondary matrix row of the course; returns its key.</summary>
    Function CriaMatrizSecundario(pkCurso As Integer, fkDisciplina As Integer, ordem As Integer, categoria As String, cargaHoraria As Integer, fkGrupoOpcao As Integer) As Integer
        Return SQL.I(BdRegular, "INSERT INTO C_MatrizCurricular (FK_Curso, Ordem, FK_Disciplina, Categoria, SubCategoria, FK_GrupoOpcaoDisciplinar, CargaHorariaTotal, DisciplinaActiva, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) " &
                     "VALUES (@curso, @ordem, @disciplina, @categoria, '', @grupo, @carga, 1, GETDATE(), @by, GETDATE(), @by)",
                     {SQL.Parameter("curso", pkCurso), SQL.Parameter("ordem", ordem), SQL.Parameter("disciplina", fkDisciplina), SQL.Parameter("categoria", If(categoria, "")),
                      SQL.Parameter("grupo", fkGrupoOpcao), SQL.Parameter("carga", cargaHoraria), SQL.Parameter("by", By())})
    End Function

    ''' <summary>
    ''' The exam flag and the subject type of a secondary matrix row, then a distribution row for each
    ''' of the 10th, 11th and 12th years (14, 15, 16) with hours, numbered in order.
    ''' </summary>
    Sub CriaDistribuicaoSec(pkMatriz As Integer, temExame As Boolean, fkTipoDisciplina As Integer, carga10 As Double, carga11 As Double, carga12 As Double)
        Dim ps As New List(Of SqlClient.SqlParameter) From {SQL.Parameter("matriz", pkMatriz), SQL.Parameter("exame", temExame), SQL.Parameter("tipo", fkTipoDisciplina), SQL.Parameter("by", By())}
        Dim lote As String = "INSERT INTO C_MatrizExame (FK_MatrizCurricular, TemExame, CreatedOn, CreatedBy) VALUES (@matriz, @exame, GETDATE(), @by); " &
                            "INSERT INTO C_CorrespondenciaTipoDisciplinasSecundario (FK_MatrizCurricular, FK_TipoDisciplina, CreatedOn, CreatedBy) VALUES (@matriz, @tipo, GETDATE(), @by); "
        Dim ordem = 1
        For Each a In {Tuple.Create(14, carga10), Tuple.Create(15, carga11), Tuple.Create(16, carga12)}
            If a.Item2 = 0 Then Continue For
            lote &= "INSERT INTO C_DistribuicaoCurricular (FK_MatrizCurricular, FK_Escola, FK_Ano, Ordem, FK_TipoAvaliacao, CargaHoraria, CreatedOn, CreatedBy) VALUES (@matriz, 1, {0}, {1}, 2, @carga{0}, GETDATE(), @by); ".FormatWith(a.Item1, ordem)
            ps.Add(SQL.Parameter("carga" & a.Item1, a.Item2))
            ordem += 1
        Next
        SQL.X(BdRegular, lote, 30, ps)
    End Sub
#End Region

#Region "ENES / ENEB"
    Sub CriaLigacaoDisciplinaEnes(codigoENES As String, fkDisciplina As Integer, fkGrupoOpcao As Integer, fkTipoDisciplina As Integer)
        CriaLigacaoDisciplinaEnesAndGetId(codigoENES, fkDisciplina, fkGrupoOpcao, fkTipoDisciplina)
    End Sub

    ''' <summary>Adds an ENES row (no check: each call adds one) and returns its key.</summary>
    Function CriaLigacaoDisciplinaEnesAndGetId(codigoENES As String, fkDisciplina As Integer, fkGrupoOpcao As Integer, fkTipoDisciplina As Integer) As Integer
        Return SQL.I(BdRegular, "INSERT INTO C_DisciplinaENES (Codigo, FK_Disciplina, FK_GrupoOpcaoDisciplinar, FK_TipoDisciplina, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@codigo, @disciplina, @grupo, @tipo, GETDATE(), @by, GETDATE(), @by)",
                     {SQL.Parameter("codigo", codigoENES), SQL.Parameter("disciplina", fkDisciplina), SQL.Parameter("grupo", fkGrupoOpcao), SQL.Parameter("tipo", fkTipoDisciplina), SQL.Parameter("by", By())})
    End Function

    Sub CriaLigacaoExameDisciplinaENES(fkDisciplinaENES As Integer, codExame As String)
        SQL.X(BdRegular, "INSERT INTO M_LigacaoExameDisciplinaENES (FK_DisciplinaENES, CodExame, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (@enes, @exame, GETDATE(), @by, GETDATE(), @by)",
              SQL.Parameter("enes", fkDisciplinaENES), SQL.Parameter("exame", codExame), SQL.Parameter("by", By()))
    End Sub

    ''' <summary>
    ''' Gives an ENEB code to the matrix rows of the level's non-official courses that have none. The
    ''' key of disciplinas joins subject and option group as digits (168 and 0 give 1680). Up to 2011
    ''' the plans were made for earlier years too, so those take every start year up to anoLectivo.
    ''' </summary>
    Sub PreencheDisciplinasENEB(pkNivelEnsino As Integer, anoLectivo As Integer, disciplinas As Dictionary(Of Integer, String), versao As String)
        Using dt = SQL.Q(BdRegular, "SELECT PK_MatrizCurricular, FK_Disciplina, FK_GrupoOpcaoDisciplinar FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso LEFT JOIN D_DisciplinasENEB ON PK_MatrizCurricular = FK_MatrizCurricular " &
                                    "WHERE FK_NivelEnsino = @nivel AND CursoOficial = 0 AND AnoLectivoInicio " & If(anoLectivo <= 2011, "<=", "=") & " @ano AND PK_DisciplinasENEB IS NULL",
                                    SQL.Parameter("nivel", pkNivelEnsino), SQL.Parameter("ano", anoLectivo))
            For Each dr As DataRow In dt.Rows
                Dim chave As Integer = "{0}{1}".FormatWith(dr.Try("FK_Disciplina", 0), dr.Try("FK_GrupoOpcaoDisciplinar", 0))
                If Not disciplinas.ContainsKey(chave) Then Continue For
                SQL.X(BdRegular, "INSERT INTO D_DisciplinasENEB (Codigo, FK_MatrizCurricular, CreatedOn, CreatedBy) VALUES (@codigo, @matriz, GETDATE(), @by)",
                      SQL.Parameter("codigo", disciplinas(chave)), SQL.Parameter("matriz", dr.Try("PK_MatrizCurricular", 0)), SQL.Parameter("by", "INOVAR+AZ " & versao))
            Next
        End Using
    End Sub
#End Region

    ''' <summary>{3, 7} with "9" gives "(3, 7, 9)"; nothing at all gives "(-1)".</summary>
    Function BuildIN(values As IEnumerable, Optional valuesToInclude As String = "") As String
        Dim l = values.Cast(Of Object).Select(Function(v) CStr(v)).ToList()
        If valuesToInclude <> "" Then l.Add(valuesToInclude)
        Return If(l.Count = 0, "(-1)", "(" & String.Join(", ", l) & ")")
    End Function
End Class
End Namespace
