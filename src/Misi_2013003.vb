' Schema update step for the Planeamento database that, when Run is called, goes through the
' helper's MotherRun and adds two teaching levels in ChildRun.
Imports InovarMais

Namespace LorroTix
Class Misi_2013003
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Planeamento
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 3, 20, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Each call gives the helper a fixed id, a long name, a short name and two code strings;
        ' ids 28 and 29 are hard-coded here.
        Call CriaNivelEnsino(28, "Vocacional 2º Ciclo", "Voc 2", "270", "2300")
        Call CriaNivelEnsino(29, "Vocacional 3º Ciclo", "Voc 3", "280", "2400")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.003"
    End Function
End Class
End Namespace
