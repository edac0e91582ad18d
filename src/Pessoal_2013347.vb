Imports InovarMais

Namespace LorroTix
Friend Class Pessoal_2013347
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.347"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(year:=2024, month:=5, day:=20, hour:=9, minute:=0, second:=0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.347"
    End Function

    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim sql As String
        Dim tbVersao As DataTable

        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        tbVersao = Core.SQL.Q(Core.Shared.BdItem.Pessoal, sql, Core.SQL.Parameter("Version", Version))
        ' Skip the whole step once this version is recorded in Versao.
        If (tbVersao.Rows.Count > 0) Then
            Exit Sub
        End If
        ' All columns go on VencimentosDescontosIRS. FTaxa columns are VARCHAR(100) with the empty
        ' SQL literal '' as default. Numeric columns are FLOAT defaulting to 0.
        CriaCampo("FTaxaTributavel", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("FTaxaFerias", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("FTaxaNatal", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("FTaxaPensoes", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("FTaxaRescisao", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("FTaxaTrabSupl", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("FTaxaA68", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("FTaxaTributavelAA", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("FTaxaTrabSuplAA", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        ' From here the AA columns come in sets per category: Tributavel, Desconto and
        ' TaxaAplicada as FLOAT, then the matching FTaxa text column. Each category repeats the
        ' same four, so add all four together for any new category.
        CriaCampo("TributavelFeriasAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("DescontoFeriasAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("TaxaAplicadaFeriasAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("FTaxaFeriasAA", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("TributavelNatalAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("DescontoNatalAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("TaxaAplicadaNatalAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("FTaxaNatalAA", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("TributavelPensoesAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("DescontoPensoesAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("TaxaAplicadaPensoesAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("FTaxaPensoesAA", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("TributavelRescisaoAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("DescontoRescisaoAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("TaxaAplicadaRescisaoAA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("FTaxaRescisaoAA", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")
        CriaCampo("TributavelA68AA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("DescontoA68AA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("TaxaAplicadaA68AA", "VencimentosDescontosIRS", "FLOAT NULL", "0")
        CriaCampo("FTaxaA68AA", "VencimentosDescontosIRS", "VARCHAR(100) NULL", "''")

    End Sub

End Class
End Namespace
