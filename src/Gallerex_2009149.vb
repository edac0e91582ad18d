' Schema-only update for version 2009.149. It requests six fields on LE_LeiteEscolarDiario in LE
' and OAN pairs: four FLOAT fields passing 0 as the last argument and two DATETIME fields passing
' Nothing. No data is moved, and Run hands the work to the inherited MotherRun.
Namespace LorroTix
Friend Class Gallerex_2009149
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("CedidosLE", "LE_LeiteEscolarDiario", "FLOAT", 0)
        CriaCampo("CedidosOAN", "LE_LeiteEscolarDiario", "FLOAT", 0)
        CriaCampo("AnomalidadosLE", "LE_LeiteEscolarDiario", "FLOAT", 0)
        CriaCampo("AnomaliadosOAN", "LE_LeiteEscolarDiario", "FLOAT", 0)
        CriaCampo("MenorDataValidadeLE", "LE_LeiteEscolarDiario", "DATETIME", Nothing)
        CriaCampo("MenorDataValidadeOAN", "LE_LeiteEscolarDiario", "DATETIME", Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2009.149"
    End Function

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 9, 25, 18, 20, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
