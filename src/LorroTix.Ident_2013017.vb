Namespace LorroTix

Friend Class Ident_2013017
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub New()

    End Sub

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.CP
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 6, 15, 46, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Leading numbers run from 50 to 62 without repeats. Several labels repeat, such as "Voc 3 -
    ''' 1" under 31 and 32 and "Voc Sec - 1" under 33, 34 and 35. Those calls differ only in the
    ''' fourth argument.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The fourth arguments 30 to 35 continue from 29 in Ident_2013014, and the leading 50
        ' continues from its 49.
        CriaAnoEscolar(50, "1", 1, 30, "Voc 2 - 1", "Vocacional 2º Ciclo - 1")
        ' Within each group that shares a fourth argument, the second and third arguments count up
        ' from 1 together, the string matching the integer, and the labels end in that same count.
        CriaAnoEscolar(51, "2", 2, 30, "Voc 2 - 2", "Vocacional 2º Ciclo - 2")

        CriaAnoEscolar(52, "1", 1, 31, "Voc 3 - 1", "Vocacional 3º Ciclo - 1")
        CriaAnoEscolar(53, "2", 2, 31, "Voc 3 - 2", "Vocacional 3º Ciclo - 2")

        ' Group 32 has three entries while group 31 has two, so its labels reuse those of group 31
        ' and add a third.
        CriaAnoEscolar(54, "1", 1, 32, "Voc 3 - 1", "Vocacional 3º Ciclo - 1")
        CriaAnoEscolar(55, "2", 2, 32, "Voc 3 - 2", "Vocacional 3º Ciclo - 2")
        CriaAnoEscolar(56, "3", 3, 32, "Voc 3 - 3", "Vocacional 3º Ciclo - 3")

        ' Group 33 holds a single entry. Across groups 30 to 35 the counts are 2, 2, 3, 1, 2 and
        ' 3, which gives the 13 calls.
        CriaAnoEscolar(57, "1", 1, 33, "Voc Sec - 1", "Vocacional Sec - 1")

        CriaAnoEscolar(58, "1", 1, 34, "Voc Sec - 1", "Vocacional Sec - 1")
        CriaAnoEscolar(59, "2", 2, 34, "Voc Sec - 2", "Vocacional Sec - 2")

        CriaAnoEscolar(60, "1", 1, 35, "Voc Sec - 1", "Vocacional Sec - 1")
        CriaAnoEscolar(61, "2", 2, 35, "Voc Sec - 2", "Vocacional Sec - 2")
        CriaAnoEscolar(62, "3", 3, 35, "Voc Sec - 3", "Vocacional Sec - 3")
    End Sub

    Public Overrides Function Version() As String
        Return "2013.017"
    End Function

End Class

End Namespace
