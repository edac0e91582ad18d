Imports InovarMais
Imports LorroTix.DALVENCIMENTO
Namespace LorroTix
Friend Class Pessoal_2013352
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.352"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=6, day:=21, hour:=9, minute:=0, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.352"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        ' PessoalAvaliacaoDesempenho is created in 2013.350, so that step must run first.
        ' EscalaoAtual is text with the literal '0' as default, not a number.
        CriaCampo("EscalaoAtual", "PessoalAvaliacaoDesempenho", "VARCHAR(10) NULL", "'0'")
        CriaCampo("AvaliacaoQuantitativa", "PessoalAvaliacaoDesempenho", "FLOAT NULL", "0")
        ' DataIngressoCarreira goes on Pessoal and gets no default.
        CriaCampo("DataIngressoCarreira", "Pessoal", "DATETIME NULL", Nothing)

    End Sub

End Class
End Namespace
