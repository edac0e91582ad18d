' Normalizes HoraInicio and HoraTermo on P_SumariosActividadesNaoLectivas to a two-digit HH:MM
' form. ChildRun first replaces every space with 0 in one set update, then rereads rows still
' shorter than five characters, rebuilds each short value through EHora, and sends one UPDATE per
' changed field as a single semicolon-joined batch on the R database.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.StringExt

Namespace LorroTix
Class Regular_2012308
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' A space-padded value such as ' 9:30' becomes '09:30' here, so only values that are
        ' actually short reach the loop below.
        SQL.X(BdItem.R, "update P_SumariosActividadesNaoLectivas set HoraInicio = REPLACE(horainicio, ' ', '0'), HoraTermo = REPLACE(HoraTermo, ' ', '0')")

        Dim tCorrigir As DataTable = SQL.Q(BdItem.R, "select PK_SumarioActividadeNaoLectiva, HoraInicio, HoraTermo from P_SumariosActividadesNaoLectivas where len(HoraInicio) < 5 or len(HoraTermo) < 5")

        Dim listaSQL As New List(Of String)
        For Each dr As DataRow In tCorrigir.Rows
            Dim pk As Integer = dr.Try("PK_SumarioActividadeNaoLectiva", 0)
            Dim horaInicio As String = dr.Try("HoraInicio")
            Dim horaTermo As String = dr.Try("HoraTermo")

            ' Values without a colon, or already five or more characters long, are left as they
            ' are.
            If horaInicio.Contains(":") And Len(horaInicio) < 5 Then
                Dim newHora As String = EHora(horaInicio)
                ' EHora returns an empty string for anything it can't read as a time, and such
                ' fields are skipped rather than blanked.
                If newHora <> "" Then
                    listaSQL.Add("update P_SumariosActividadesNaoLectivas set HoraInicio = '" & newHora & "' where PK_SumarioActividadeNaoLectiva = " & pk)
                End If
            End If

            If horaTermo.Contains(":") And Len(horaTermo) < 5 Then
                Dim newHora As String = EHora(horaTermo)
                If newHora <> "" Then
                    listaSQL.Add("update P_SumariosActividadesNaoLectivas set HoraTermo = '" & newHora & "' where PK_SumarioActividadeNaoLectiva = " & pk)
                End If
            End If
        Next

        ' With no corrections collected, nothing is sent.
        If listaSQL.Any() Then
            SQL.Q(BdItem.R, String.Join(";", listaSQL))
        End If

    End Sub
    Public Overrides Function Version() As String
        Return "2012.308"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get

            Return InovarMais.Core.Shared.BdItem.R

        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 1, 24, 15, 47, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    'Códigos retirados de C_Horario
    Function EHora(ByVal hora As String) As String
        ' Rebuilds a time from its hour and minute parts: for '9:5' the separator is ':', the
        ' parts are '9' and '5', and the result is '09:05'; for '9h30' the first non-digit 'h' is
        ' the separator, giving '09:30'. Nothing is treated as empty.
        Dim horaNossa As String = If(hora Is Nothing, "", hora)

        '#Retirar caracter não numérico para separar
        Dim sep As String = ":"
        ' The first non-digit of the trimmed text becomes the separator; with none, ':' stays and
        ' the split yields a single part.
        Dim repl As IEnumerable(Of Char) = Trim(horaNossa).Where(Function(x) Not IsNumeric(x))
        If repl.Count > 0 Then
            sep = repl(0).ToString
        End If

        '#Separar a hora
        Dim sPedacos As String() = Split(horaNossa, sep)

        ' Fewer than two parts, as with '930', means no hour and minute can be read.
        If sPedacos.Length < 2 Then Return ""

        Dim sHora As String = sPedacos(0).Trim
        Dim sMinutos As String = sPedacos(1).Trim

        If sHora = "" OrElse sMinutos = "" Then Return ""

        Dim sHoraFormatada As String = sHora.PadLeft(2, "0"c)
        Dim sMinutosFormatado As String = sMinutos.PadLeft(2, "0"c)

        If Not IsNumeric(sHoraFormatada) OrElse Not IsNumeric(sMinutosFormatado) Then Return ""

        ' Hours 0 to 24 and minutes 0 to 59 pass these bounds; the parse below is the last check,
        ' and its formatted result is discarded.
        If CInt(sHoraFormatada) < 0 OrElse CInt(sHoraFormatada) > 24 Then Return ""
        If CInt(sMinutosFormatado) < 0 OrElse CInt(sMinutosFormatado) > 59 Then Return ""

        Dim sHoraFinal As String = sHoraFormatada & ":" & sMinutosFormatado

        'TESTE VALIDADE TIME
        Try
            DateTime.Parse("{0}:{1}".FormatWith(sHoraFormatada, sMinutosFormatado)).ToShortTimeString()
        Catch
            Return ""
        End Try

        Return sHoraFinal
    End Function
End Class
End Namespace
