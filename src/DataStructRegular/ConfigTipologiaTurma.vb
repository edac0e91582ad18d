' A plain settings record holding four independent Boolean flags and the time and user of the last
' change.
Namespace LorroTix.DataStructRegular
Public Class ConfigTipologiaTurma
    Public Property TurmaPIEF As Boolean
    Public Property TurmaFinanciada As Boolean
    Public Property TurmaPCA As Boolean
    Public Property TurmaArtistica As Boolean
    Public Property LastChanged As Date
    Public Property LastChangedBy As String
End Class
End Namespace
