' Holds one accident-responsibility entry with an id, its text and the code Cod_ME, using
' auto-implemented properties whose hidden backing fields the constructor fills.
Namespace LorroTix.DALSASE
Public Class ResponsabilidadeAcidente_view


    Sub New(Id As Integer, ResponsabilidadeAcidente As String, CodME As Integer)
        _Id = Id
        _ResponsabilidadeAcidente = ResponsabilidadeAcidente
        _Cod_ME = CodME
    End Sub
    Public Property Id As Integer
    Public Property ResponsabilidadeAcidente As String
    Public Property Cod_ME As Integer
End Class

End Namespace
