Imports InovarMais.Core

Namespace LorroTix
Class Misi_2026005
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        ' Digits follow the class name suffix 2026005, with a dot after the year.
        Return "2026.005"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' This stamp is later than the one in step 2026.003, which matches the order of their
            ' versions.
            Return New Date(2026, 3, 23, 16, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Adds one 50-hour unit under reference 341029, course 341, level 4. The reference code starts
    ''' with the course code.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The code keeps its leading zero only because it is passed as a string; as a number, 0420
        ' would become 420.
        CriaUFCD("0420", "Movimentação e operação de empilhadores", 50, "341029", "341", "Comércio", "Técnico/a de Logística", 4)

    End Sub

End Class
End Namespace
