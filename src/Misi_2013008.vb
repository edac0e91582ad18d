' Schema update step for the Planeamento database. When Run is called through MotherRun, it adds
' six more teaching levels with consecutive ids from 30 to 35.
Imports InovarMais

Namespace LorroTix
Class Misi_2013008

    Inherits MisiHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Each call passes a fixed id, a long name, a short name and two code strings. The ids
        ' continue consecutively from those used for the earlier teaching levels.
        Call CriaNivelEnsino(30, "Vocacional 2º Ciclo - 2 anos", "Voc 2 - 2", "271", "2310")
        Call CriaNivelEnsino(31, "Vocacional 3º Ciclo - 2 anos", "Voc 3 - 2", "281", "2410")
        Call CriaNivelEnsino(32, "Vocacional 3º Ciclo - 3 anos", "Voc 3 - 3", "282", "2420")

        ' The three secondary-level entries follow the same pattern, with ids 33 to 35 and their
        ' own pairs of codes.
        Call CriaNivelEnsino(33, "Vocacional Secundário - 1 ano", "Voc Sec - 1", "290", "2500")
        Call CriaNivelEnsino(34, "Vocacional Secundário - 2 anos", "Voc Sec - 2", "300", "2600")
        Call CriaNivelEnsino(35, "Vocacional Secundário - 3 anos", "Voc Sec - 3", "310", "2700")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.008"
    End Function

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Planeamento
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 6, 15, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
