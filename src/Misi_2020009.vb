' Registers UFCD 9850 with a workload of 25 through the inherited CriaUFCD helper; Run passes
' control to the inherited MotherRun and ChildRun makes the one call.
Imports InovarMais.Core.Shared

Namespace LorroTix
    Friend Class Misi_2020009
        Inherits MisiHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.009"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 10, 12, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' The arguments repeat the values in the XML note below: code, unit name, workload 25,
        ''' four empty text fields, and level 2 as the last argument.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)

            '<ufcd codigo="9850" uc="Inglês técnico - metalurgia e metalomecânica" cargaHoraria="25" profissao="" curso="" areacursos="" area="" nivel="2" />

            CriaUFCD("9850", "Inglês técnico - metalurgia e metalomecânica", 25, "", "", "", "", 2)

        End Sub
    End Class
End Namespace
