' Holds settings built around a list of grade records defined by the nested class, plus flags and
' e-mail strings. Callers should read the grades through GetGraus, which fills a missing or empty
' list with six default entries. It stores that list back into Graus, so later reads see the same
' entries.
Namespace LorroTix.DataStructRegular

Public Class ConfigTurmaComportamento

    Public Class GrauComportamento
        Public Property Grau As Integer
        Public Property Descricao As String
        Public Property Positiva As Boolean
        Public Property Ativo As Boolean
        Public Property ISDefault As Boolean
    End Class


    Public Property DisponiblizaEnderecos As Boolean
    Public Property Graus As New List(Of GrauComportamento)

    ''' <summary>
    ''' Returns the Graus list itself, so edits by the caller persist. For example, a Nothing or
    ''' empty list becomes grades 1 to 6, each active, not positive, default, with an empty
    ''' description.
    ''' </summary>
    Public Function GetGraus() As List(Of GrauComportamento)
        If Graus Is Nothing OrElse Graus.Count = 0 Then
            ' Graus is settable and can be Nothing despite its initializer, so it is recreated
            ' before adding.
            If Graus Is Nothing Then Graus = New List(Of GrauComportamento)
            For i As Integer = 1 To 6 Step 1
                Graus.Add(New GrauComportamento() With {
                          .Ativo = True,
                          .Positiva = False,
                          .Grau = i,
                          .ISDefault = True,
                          .Descricao = ""})
            Next
        End If
        Return Graus
    End Function

    Public Property DiretorDeTurma As Boolean
    Public Property Diretor As Boolean
    Public Property EmailDiretor As String

    Public Property EquipaMultiDisciplinar As Boolean
    Public Property EmailEquipaMultiDisciplinar As String


    Public Property DocentePublicaComportamento As Boolean


    Public Property LastChanged As Date
    Public Property LastChangedBy As String
End Class
End Namespace
