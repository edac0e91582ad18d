' An update step that rewrites absence hours containing a minus sign, for summaries ending at
' "00:00". Each one is replaced by its complement to 24 hours. Rows are read once and then updated
' one by one by pk_ausencia.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class EFA_201808
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 7, 9, 15, 25, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2018.008"
    End Function

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim EntradaED = Core.SQL.Q(Core.Shared.BdItem.InovarMais, "select pk_ausencia, horasausencia from s_ausencia join s_sumario on fk_sumario = pk_sumario where horasausencia like '%-%' and horafim  = '00:00'")
        For Each itm As DataRow In EntradaED.Rows
            Dim PkAusencia = itm.Try("pk_ausencia", 0)
            ' The minus sign is removed first, so "-02:30" becomes "02:30" before parsing.
            Dim HoraASusencia = itm.Try("horasausencia").Replace("-", "")

            Dim s = HoraASusencia.Split(":")

            ' Check if there are items in split
            If Not s.Any Then Continue For

            Dim hours As Integer = 0
            Dim minutos As Integer = 0

            ' A non-numeric hour or minute part counts as 0.
            If IsNumeric(s.First) Then
                hours = s.First
            End If

            If IsNumeric(s.Last) Then
                minutos = s.Last
            End If

            Dim hora = New TimeSpan(hours, minutos, 0)
            Dim aDay = New TimeSpan(24, 0, 0)

            ' "02:30" gives 24:00 − 2:30 = 21:30.
            Dim horaComplementar = aDay - hora

            ' Writes the result as two-digit hours and minutes, so 21:30 becomes "21:30" and 5:05
            ' becomes "05:05".
            Dim horasComp = horaComplementar.Hours.ToString.PadLeft(2, "0"c) & ":" & horaComplementar.Minutes.ToString.PadLeft(2, "0"c)

            ' Both the new text and the key are concatenated into the UPDATE statement.
            Core.SQL.X(Core.Shared.BdItem.InovarMais, "update s_ausencia set horasausencia = '" & horasComp & "' where pk_ausencia = " & PkAusencia)
        Next
    End Sub
End Class
End Namespace
