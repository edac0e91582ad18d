' Plain data holder for Boolean settings flags, plus when and by whom they were last changed.
Namespace LorroTix.DataStructRegular
Public Class ConfigTurmaAluno
    Public Property EmailDTDisponivel As Boolean
    Public Property DTEditaIdent As Boolean
    Public Property DTEditaFaltas As Boolean
    Public Property TurmaComSubDT As Boolean
    Public Property DTPodeRecupVolumeFormacaoAnt As Boolean
    ''' <summary>
    ''' Starts as True on a new instance, as does the next flag; the other flags start False.
    ''' </summary>
    Public Property CriarHorarioAtendimentoDT As Boolean = True
    Public Property DTEquipaEMAEI As Boolean = True
    Public Property DTEditarHorarioAtendimento As Boolean = False
    Public Property LastChanged As Date
    Public Property LastChangedBy As String
End Class
End Namespace
