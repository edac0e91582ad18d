Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
    ''' <summary>
    ''' Update step exposed through IUpdateBD; Run passes the school key unchanged to the inherited
    ''' MotherRun, while ChildRun holds this step's own work.
    ''' </summary>
    Friend Class Regular_2012435
        Inherits RegularHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Galmelio
            End Get
        End Property

        Public Overrides Function Version() As String
            ' Year.sequence version matching the class name suffix, which places this step before
            ' 2012.441.
            Return "2012.435"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2023, 3, 28, 17, 56, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' No work happens here directly; this step's behaviour comes from MotherRun in
            ' RegularHelper.
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Subject keys are fixed at 1334, 1335 and 1336. Step 2012.441 starts its new subject
            ' keys at 1337, so these three keys must not change or shift.
            CriaDisciplina(1334, "Noções de Direito", "N. Direito", "N.D.", 1, True)
            CriaDisciplina(1335, "Análise Económica e Financeira da Empresa", "A.E.F.Empresa", "A.E.F.E.", 1, True)
            ' Each call passes a full name, a short name and initials, followed by the same
            ' trailing 1 and True for all three subjects.
            CriaDisciplina(1336, "Informática de Gestão", "Inf. Gestão", "I.G.", 1, True)


        End Sub

    End Class
End Namespace
