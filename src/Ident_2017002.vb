' Schema step that creates the D_FCT table in the school database. Bd, CreatedOn and Version
' identify the step to whatever runs IUpdateBD items. Run forwards the school key to the inherited
' MotherRun, and ChildRun holds the table definition without ever reading pkEscola.
Namespace LorroTix
Friend Class Ident_2017002
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 06, 12, 10, 12, 00)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2017.002"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim nomeTabela As String = "D_FCT"
        ' There are twenty columns. The FK_HabilitacoesSecundario link comes first, then one group
        ' of Entidade, AnoLetivo, Horas, CE, CI and FCT for each of the suffixes 10, 11 and 12,
        ' and finally FinalFCT. Entidade columns are VARCHAR_8000 and every other group column is
        ' FLOAT.
        Dim ColunasHistorico As New Dictionary(Of String, BDs.DataType)
        ColunasHistorico("FK_HabilitacoesSecundario") = Bds.DataType.INT
        ColunasHistorico("Entidade10") = BDs.DataType.VARCHAR_8000
        ColunasHistorico("AnoLetivo10") = Bds.DataType.FLOAT
        ColunasHistorico("Horas10") = Bds.DataType.FLOAT
        ColunasHistorico("CE10") = Bds.DataType.FLOAT
        ColunasHistorico("CI10") = Bds.DataType.FLOAT
        ColunasHistorico("FCT10") = Bds.DataType.FLOAT
        ColunasHistorico("Entidade11") = Bds.DataType.VARCHAR_8000
        ColunasHistorico("AnoLetivo11") = Bds.DataType.FLOAT
        ColunasHistorico("Horas11") = Bds.DataType.FLOAT
        ColunasHistorico("CE11") = Bds.DataType.FLOAT
        ColunasHistorico("CI11") = Bds.DataType.FLOAT
        ColunasHistorico("FCT11") = Bds.DataType.FLOAT
        ColunasHistorico("Entidade12") = Bds.DataType.VARCHAR_8000
        ColunasHistorico("AnoLetivo12") = Bds.DataType.FLOAT
        ColunasHistorico("Horas12") = Bds.DataType.FLOAT
        ColunasHistorico("CE12") = Bds.DataType.FLOAT
        ColunasHistorico("CI12") = Bds.DataType.FLOAT
        ColunasHistorico("FCT12") = Bds.DataType.FLOAT
        ColunasHistorico("FinalFCT") = Bds.DataType.FLOAT


        ' The Boolean returned by CriaTabela is ignored here, unlike in Ident_2017016, and no
        ' VerificaExisteTabela check comes before it as it does in TrackingSumarios.
        CriaTabela(nomeTabela, ColunasHistorico, "")

    End Sub
End Class
End Namespace
