' Creates VencimentosBaseRetroactivosAA and adds columns to VencimentosBase and
' VencimentosBaseRetroAltPosRemun, all only while this version is missing from Versao. The new
' table's NumDiasGreve, NumTemposHorasGreve, MudouSSCGA and HorarioIncompleto columns are also
' added to VencimentosBaseRetroAltPosRemun, so both tables carry these four fields with the same
' types.
Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013358
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.358"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=8, day:=8, hour:=16, minute:=40, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.358"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        ' Once this version is recorded in Versao, neither the table nor the columns are touched
        ' again.
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If

        'Create new table VencimentosBaseRetroactivosAA
        Dim campos As New Dictionary(Of String, String)
        ' The first four columns are declared with a bare INT and no NULL keyword, while every
        ' later column states NULL explicitly.
        campos("Fk_VencimentoBase") = "INT"
        campos("AnoDoRetroativo") = "INT"
        campos("MesDoRetroativo") = "INT"
        campos("IndiceMesRetroativo") = "INT"
        campos("VencRecebidoMesRetroativo") = "FLOAT NULL"
        campos("ValorRetroativo") = "FLOAT NULL"
        campos("SubFerias") = "BIT NULL"
        campos("SubNatal") = "BIT NULL"
        campos("RegistoManual") = "BIT NULL"
        campos("AlteracaoManual") = "BIT NULL"
        campos("VencimentoBaseAtual") = "FLOAT NULL"
        campos("NumeroDiasVenc") = "FLOAT NULL"
        campos("NumDiasGreve") = "FLOAT NULL"
        campos("NumTemposHorasGreve") = "FLOAT NULL"
        campos("MudouSSCGA") = "BIT NULL"
        campos("HorarioIncompleto") = "BIT NULL"
        ' PK_VencimentoBaseRetroativoAA is passed on its own as the key column name.
        PessoalHelper.CriaTabela("VencimentosBaseRetroactivosAA", campos, "PK_VencimentoBaseRetroativoAA")

        ' Here the defaults are the integer 0, not the string "0" passed in the other updates.
        CriaCampo("AnoInicioRetroativoAA", "VencimentosBase", "INT NULL", 0)
        CriaCampo("MesInicioRetroativoAA", "VencimentosBase", "INT NULL", 0)

        ' Same names and types as the matching entries in campos above, each with 0 as its
        ' default.
        CriaCampo("NumDiasGreve", "VencimentosBaseRetroAltPosRemun", "FLOAT NULL", 0)
        CriaCampo("NumTemposHorasGreve", "VencimentosBaseRetroAltPosRemun", "FLOAT NULL", 0)
        CriaCampo("MudouSSCGA", "VencimentosBaseRetroAltPosRemun", "BIT NULL", 0)
        CriaCampo("HorarioIncompleto", "VencimentosBaseRetroAltPosRemun", "BIT NULL", 0)

    End Sub

End Class
End Namespace
