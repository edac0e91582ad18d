' Schema update step for the EduInfoMaster database. IUpdateBD.Run hands the school key to
' MotherRun, and ChildRun adds an integer column to P_SumarioApagado that refers to
' M_HorarioAlunosDisciplinaProfessor by name.
Option Strict On

Namespace LorroTix
Friend Class Regular_2012415
    Inherits LorroTix.RegularHelper
    Implements IUpdateBD
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.EduInfoMaster
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2012.415"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 9, 29, 11, 44, 0)
        End Get
    End Property

    ''' <summary>
    ''' Passes pkEscola straight to MotherRun and does nothing else.
    ''' </summary>
    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("Fk_HorarioAlunosDisciplinaProfessor", "P_SumarioApagado", BDs.DataType.INT)
    End Sub

End Class
End Namespace
