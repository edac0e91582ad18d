' Update step 2012.175 for the Inovar database that calls EliminaTabela on
' V_ContagemFaltaModuloVocacional and retires FK_ModuloVocacional in P_ProfessorSumario,
' continuing the module cleanup of Regular_2012172.
Namespace LorroTix
Friend Class Regular_2012175
    Inherits RegularHelper

    Implements IUpdateBD

    ''' <summary>
    ''' The column gets the _unused suffix, as Regular_2012172 gives the same column name in two
    ''' other tables, instead of going through EliminaTabela like the table.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'V_ContagemFaltaModuloVocacional
        Me.EliminaTabela("V_ContagemFaltaModuloVocacional")

        'P_ProfessorSumario
        Me.AlteraNomeCampoNaTabela("P_ProfessorSumario", "FK_ModuloVocacional", "FK_ModuloVocacional_unused")
    End Sub

    Public Overrides Function Version() As String
        Return "2012.175"
    End Function

    Public ReadOnly Property Bd As Inovarmais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Inovarmais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return #8/1/2014 11:08 AM#
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
