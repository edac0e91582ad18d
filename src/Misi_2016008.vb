' Adds four units to the single qualification 341024 through CriaUFCD, with Run, Version, Bd and
' CreatedOn following the same IUpdateBD pattern as the other Misi_ classes here.
Namespace LorroTix
Friend Class Misi_2016008
    Inherits MisiHelper
    Implements IUpdateBD

    Public Overrides Function Version() As String
        Return "2016.008"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Bd
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 9, 30, 14, 20, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

        MotherRun(pkEscola)

    End Sub

    Overrides Sub ChildRun(pkEscola As Integer)

        CriaUFCD("7851", "Aprovisionamento, logística e gestão de stocks", 50, "341024", "341", "Comércio", "Técnico/a Comercial", 4)

        ' These seven arguments match a row already issued by Misi_2016007, so applying both
        ' updates passes this pair twice; how a repeat is handled rests with CriaUFCD.
        CriaUFCD("7842", "Técnicas de atendimento", 50, "341024", "341", "Comércio", "Técnico/a Comercial", 4)

        CriaUFCD("7843", "Técnicas de negociação e venda", 50, "341024", "341", "Comércio", "Técnico/a Comercial", 4)

        CriaUFCD("0397", "Atendimento e serviço pós-venda", 50, "341024", "341", "Comércio", "Técnico/a Comercial", 4)

    End Sub

End Class
End Namespace
