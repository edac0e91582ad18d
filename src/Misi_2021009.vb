' Registers two entries through the inherited CriaUFCD helper as a versioned update for the Inovar
' database, entered through Run and the inherited MotherRun.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2021009
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2021.009"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 10, 13, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Unlike the other CriaUFCD calls, the last five arguments here are empty strings and 0
        ' rather than filled-in values. Only the code, the title and 25 are supplied.
        CriaUFCD("6684", "Psicologia, desenvolvimento humano, percurso de vida e comportamento", 25, "", "", "", "", 0)
        CriaUFCD("6685", "Domínio intrapessoal da cognição, emoção e motivação", 25, "", "", "", "", 0)

    End Sub
End Class
End Namespace
