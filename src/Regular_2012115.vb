' Defines update step 2012.115 for the Regular database. It calls CriaCurriculoOficial for code
' 386 and, only if that returns True, adds one matrix entry for discipline 522.
Imports InovarMais.Core


Namespace LorroTix

    Friend Class Regular_2012115 : Inherits RegularHelper : Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Regular
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 10, 15, 14, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            'Uneca
            If CriaCurriculoOficial("Uneca Portaria 60/2012", "Portaria 60/2012", 26, 1, 386, True, 0, 0) Then
                ' New Double(0) {} is a one-element array holding 0.0, because in Visual Basic the
                ' bound given is the last index, not the length.
                CriaMatrizEDistribuicaoCurricular(386, 522, 0, "", "", 1, New Double(0) {}, 0)
            End If

        End Sub

        Public Overrides Function Version() As String
            Return "2012.115"
        End Function
    End Class

End Namespace
