' Registers one UFCD, code 10647 with a workload of 25, through the inherited CriaUFCD helper; Run
' passes control to the inherited MotherRun and ChildRun makes the single call.
Imports InovarMais.Core.Shared

Namespace LorroTix
    Friend Class Misi_2020007
        Inherits MisiHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.007"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 9, 21, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' All four text arguments are empty and the last argument is 0, unlike the units in
            ' later files that carry area and level values.
            CriaUFCD("10647", "Dimensão Gráfica e Alfabeto em Português para Utilizador de Outros Sistemas de Escrita", 25, "", "", "", "", 0)
        End Sub
    End Class
End Namespace
