' Adds the ReduzTurma and AEC columns to M_Matricula in the Historico database through the
' inherited CriaCampo, called from ChildRun.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' [M_Matricula] Criação do Campo Reduz. Turma e AEC.
''' </summary>
Friend Class Regular_2012194
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Historico
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 12, 11, 17, 8, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' ReduzTurma is INT with "2" as the last argument, and AEC below is BIT with "0".
        ' Regular_2012197 later treats a NULL ReduzTurma and a 2 alike.
        CriaCampo("ReduzTurma", "M_Matricula", BDs.DataType.INT, "2")
        CriaCampo("AEC", "M_Matricula", BDs.DataType.BIT, "0")
    End Sub

    Public Overrides Function Version() As String
        Return "2012.194"
    End Function

End Class
End Namespace
