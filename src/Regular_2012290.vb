' Adds curricular records to the current database: distribution rows for curriculum matrices found
' by a fixed query, then disciplines with their matrix and distribution records built through
' helper calls. Run passes the school key to the base class's MotherRun. ChildRun does the
' distribution inserts first and the discipline setup second. The IUpdateBD members report a
' version label, the target database item and a creation timestamp. Apart from the matrix keys
' read back from the database, every course, discipline and hour value is a literal in the code,
' so each run applies the same fixed set of changes.
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Regular_2012290
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    ''' <summary>
    ''' Fixed label returned for this update.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.290"
    End Function

    ''' <summary>
    ''' Fixed to one enum member, so this update always targets the same database item.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ''' <summary>
    ''' The timestamp is built from constants, so it is identical on every call.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 13, 14, 20, 0)
        End Get
    End Property

    ''' <summary>
    ''' Meets the interface contract by forwarding the school key unchanged to MotherRun.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Override of the base class's ChildRun, passing the same school key to both steps in this
    ''' order.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        InserirDistribuicaoEducacaoFisica(pkEscola)
        ActualizacaoCyvefen(pkEscola)
    End Sub

    Public Sub InserirDistribuicaoEducacaoFisica(ByVal pkEscola As Integer)
        ' Returns the matrix keys of courses whose internal code is in the fixed pair and whose
        ' discipline key is fixed. No parameters are bound, so the whole filter lives in the SQL
        ' text.
        Dim matrizes = InovarMais.Core.SQL.Q(LorroTix.Bd.Current, "select pk_matrizcurricular from c_curso join c_matrizcurricular on pk_curso = fk_curso where codigo_interno in (623, 624) and fk_disciplina = 20", InovarMais.Core.SQL.EmptyParam)
        Dim query As New List(Of String)
        For Each m As DataRow In matrizes.Rows
            Dim pkMat = m.Try("pk_matrizcurricular", 0)
            'insert na escola 1 -> criação das distribuições regular, do ano 16
            query.Add("insert into c_distribuicaocurricular (fk_matrizcurricular, fk_escola, fk_ano, ordem, fk_tipoavaliacao, cargahoraria) values (" & pkMat & ", 1, 16, 3, 2, 180)")
        Next

        ' An empty result leaves the list empty and sends nothing. Otherwise every insert is
        ' joined with "; " into one batch, so three matrices produce one string holding three
        ' insert statements.
        If query.Any() Then
            InovarMais.Core.SQL.Q(LorroTix.Bd.Current, String.Join("; ", query), InovarMais.Core.SQL.EmptyParam)
        End If
    End Sub

    Public Sub ActualizacaoCyvefen(ByVal pkEscola As Integer)
        ' Both disciplines are created before the helper calls below that take their keys, 1015
        ' and 1016.
        CriaDisciplina(1015, "Prática Coral I", "PCoralI", "PCoralI", 1, True)
        CriaDisciplina(1016, "Prática Coral II", "PCoralII", "PCoralII", 1, True)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(574, 1015, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 5, 2, pkEscola)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(574, 1016, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 6, 2, pkEscola)

        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 574, 1015, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 5, 2, 2017)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 574, 1016, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 6, 2, 2017)

        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(575, 1015, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 5, 2, pkEscola)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(575, 1016, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 6, 2, pkEscola)

        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 575, 1015, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 5, 2, 2017)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 575, 1016, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 6, 2, 2017)

        CriaDisciplina(1017, "Psicologia e Performance da Música I", "PPMI", "PPMI", 1, True)
        CriaDisciplina(1018, "Psicologia e Performance da Música II", "PPMII", "PPMII", 1, True)
        ' These two calls are unqualified and pass no school key, unlike the
        ' RegularLicenciaturaHelper calls around them.
        CriaMatrizEDistribuicaoCurricularLicenciatura(574, 1017, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 5, 2)
        CriaMatrizEDistribuicaoCurricularLicenciatura(574, 1018, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 6, 2)

        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 574, 1017, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 5, 2, 2017)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 574, 1018, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 6, 2, 2017)

        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(575, 1017, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 5, 2, pkEscola)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(575, 1018, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 6, 2, pkEscola)

        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 575, 1017, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 5, 2, 2017)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 575, 1018, 0, "Prática", "Coletiva", 1, AnoLicenciatura.Terceiro, 6, 2, 2017)

        ' Reuses existing discipline keys 895 and 896, with "Teórico/Prática" and 2 in place of
        ' "Prática" and 1, and only for course key 575.
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(575, 895, 0, "Teórico/Prática", "Coletiva", 2, AnoLicenciatura.Terceiro, 5, 2, pkEscola)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciatura(575, 896, 0, "Teórico/Prática", "Coletiva", 2, AnoLicenciatura.Terceiro, 6, 2, pkEscola)

        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 575, 895, 0, "Teórico/Prática", "Coletiva", 2, AnoLicenciatura.Terceiro, 5, 2, 2017)
        RegularLicenciaturaHelper.CriaMatrizEDistribuicaoCurricularLicenciaturaCursoExistente(pkEscola, 575, 896, 0, "Teórico/Prática", "Coletiva", 2, AnoLicenciatura.Terceiro, 6, 2, 2017)
    End Sub
End Class
End Namespace
