' Schema update step for the EduInfoMaster database. IUpdateBD.Run hands the school key to
' MotherRun in RegularHelper, and the ChildRun override adds an integer FK_Turma column to
' M_AlunosDisciplinaProfessor.
Option Strict On

Namespace LorroTix
Friend Class Regular_2012414
    Inherits LorroTix.RegularHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.EduInfoMaster
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.414"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 9, 28, 18, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' Passes pkEscola straight to MotherRun and does nothing else.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("FK_Turma", "M_AlunosDisciplinaProfessor", BDs.DataType.INT)
    End Sub

End Class
End Namespace
