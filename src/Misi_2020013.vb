' Registers eight UFCDs for Eletricidade e Energia through the inherited CriaUFCD helper. Run
' passes control to the inherited MotherRun, and ChildRun calls CriaUFCD once per unit in a fixed
' order. Every call shares the workload 25, the codes '522060' and '522', the profession text and
' the final argument 4; only the code and name differ.
Imports InovarMais.Core.Shared

Namespace LorroTix
    Friend Class Misi_2020013
        Inherits MisiHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.013"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 10, 27, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The first group holds three introductory units, 10526, 10527 and 10531, whose codes
            ' are not consecutive.
            CriaUFCD("10526", "Literacia digital - iniciação", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 4)
            CriaUFCD("10527", "Instalações ITED - introdução", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 4)
            CriaUFCD("10531", "Instalações ITUR - introdução", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 4)

            ' The second group holds five update units, 10678 to 10682. Several names use an en
            ' dash rather than a hyphen, and that text is passed exactly as written.
            CriaUFCD("10678", "ITED – aspetos genéricos - atualização", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 4)
            CriaUFCD("10679", "ITED – análise do projeto e execução da infraestrutura - atualização", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 4)
            CriaUFCD("10680", "ITED – regras para elaboração de projeto - atualização", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 4)
            CriaUFCD("10681", "ITUR – aspetos genéricos - atualização", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 4)
            CriaUFCD("10682", "ITUR – análise do projeto e execução da instalação de uma ITUR privada – atualização", 25, "522060", "522", "Eletricidade e Energia", "Eletricista de Instalações", 4)

        End Sub
    End Class
End Namespace
