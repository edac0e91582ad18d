' Registers three new absence types with their pay and service-time rules, then adds three FLOAT
' columns to VencimentosAbonoGenerico. Run delegates to the inherited MotherRun, and ChildRun
' stops if Versao already holds this Version. Each absence is set up by three helper calls that
' share one negative identifier and one description. The identifier goes to CriaNovaFalta as a
' string and to the other two as an integer, so all three calls must be changed together.
Imports i9.Services
Imports i9.Services.UpdateDB
Imports LorroTix.DALPESSOAL

Namespace LorroTix
Class Pessoal_2013446
    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Passed only to the service-time helper; the pay-rule calls pass "INOVAR" in that position
    ''' instead.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.446"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 2, 12, 11, 25, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.446"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim strSql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        Dim result = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Pessoal, strSql, InovarMais.Core.SQL.Parameter(Of String)("Version", Version))
        ' Returning here skips both the absence setup and the new columns below.
        If result.Rows.Count > 0 Then Exit Sub

        'ACT 1

        'FALTAS
        ActualizacoesFuncoes.CriaNovaFalta("-28", "F142", "ATIVIDADE DESPORTIVA")
        'FALTAS DESCONTAM VENCIMENTO

        ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamVencimento(-28, "ATIVIDADE DESPORTIVA", "INOVAR")
        'FALTAS DESCONTAM TEMPO SERVICO
        ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamTempoServico(-28, "ATIVIDADE DESPORTIVA", _LogVersao)

        'FALTAS
        ActualizacoesFuncoes.CriaNovaFalta("-29", "F143", "AUSÊNCIA PARA ESTUDO")
        'FALTAS DESCONTAM VENCIMENTO

        ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamVencimento(-29, "AUSÊNCIA PARA ESTUDO", "INOVAR")
        'FALTAS DESCONTAM TEMPO SERVICO
        ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamTempoServico(-29, "AUSÊNCIA PARA ESTUDO", _LogVersao)

        'FALTAS
        ActualizacoesFuncoes.CriaNovaFalta("-30", "F144", "OBRIGAÇÕES LEGAIS")
        'FALTAS DESCONTAM VENCIMENTO

        ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamVencimento(-30, "OBRIGAÇÕES LEGAIS", "INOVAR")
        'FALTAS DESCONTAM TEMPO SERVICO
        ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamTempoServico(-30, "OBRIGAÇÕES LEGAIS", _LogVersao)

        'ACT 2

        CriaCampo("Faltas", "VencimentosAbonoGenerico", "FLOAT NULL", "0")
        ' Same table, type and fourth argument as the Faltas column above; only the column name
        ' changes.
        CriaCampo("DescontoFaltas", "VencimentosAbonoGenerico", "FLOAT NULL", "0")
        CriaCampo("ValorFinal", "VencimentosAbonoGenerico", "FLOAT NULL", "0")


    End Sub

End Class
End Namespace
