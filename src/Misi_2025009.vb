' GEST update 2025.009 asks the inherited CriaUFCD for two units after Run has handed the school
' key to MotherRun.
Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2025009
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.009"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 5, 20, 16, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Unit codes can be plain digits or a "UC" prefix followed by digits, as here, which is
        ' why the code is passed as a string; both calls use level 4 and empty reference fields.
        CriaUFCD("UC00001", "Realizar operações de limpeza, higienização e desinfeção de instalações e equipamentos laboratoriais", 25, "", "", "", "", 4)
        CriaUFCD("10805", "Programação em Python", 50, "", "", "", "", 4)
    End Sub


End Class
End Namespace
