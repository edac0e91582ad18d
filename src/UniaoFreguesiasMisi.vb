' Builds a list of parish records from the embedded Freguesias.csv when constructed, and hands
' that list to UniaoDeFreguesiasUpdate for the Misi database item on Save. The constructor calls
' LoadFreguesias, which feeds each non-blank line to GetFreguesia and keeps the non-Nothing
' results in l. Save then passes l as it stands.
Imports InovarMais

Namespace LorroTix
Public Class UniaoFreguesiasMisi
    ''' <summary>
    ''' Public and filled once by the constructor, so callers may edit it before Save writes it.
    ''' </summary>
    Public l As New List(Of UniaoDeFreguesiasUpdate.Freguesia)
    Sub New()
        LoadFreguesias()
    End Sub
    Sub LoadFreguesias()
        Dim Txt As String = EmbededResourceLoader.LoadEmbeddedText("Freguesias.csv")
        Dim Lines As String() = Txt.Split(vbCrLf)
        For Each line As String In Lines
            If Trim(line) = "" Then Continue For
            Dim f As UniaoDeFreguesiasUpdate.Freguesia = GetFreguesia(line)
            If f IsNot Nothing Then
                l.Add(f)
            End If
        Next
    End Sub
    Private Function GetFreguesia(dados As String) As UniaoDeFreguesiasUpdate.Freguesia
        ' Fields are separated by semicolons in the order code, name, simplified designation,
        ' observations, and a line without a semicolon yields Nothing.
        Dim Campos As String() = dados.Split(";")
        If Campos.Length <= 1 Then
            Return Nothing
        End If
        Dim Cod_Freguesia As String = ""
        Dim NomeFreguesia As String = ""
        Dim DesignacaoSimplificada As String = ""
        Dim Observacoes As String = ""
        Try
            If Campos.Length >= 1 Then
                Cod_Freguesia = Trim(Replace(Replace(Campos(0), vbLf, ""), vbCr, ""))
            End If
            If Campos.Length >= 2 Then
                NomeFreguesia = Trim(Replace(Replace(Campos(1), vbLf, ""), vbCr, ""))
            End If
            If Campos.Length >= 3 Then
                DesignacaoSimplificada = Trim(Replace(Replace(Campos(2), vbLf, ""), vbCr, ""))
            End If
            If Campos.Length >= 4 Then
                Observacoes = Trim(Replace(Replace(Campos(3), vbLf, ""), vbCr, ""))
            End If
            ' Only rows with a non-empty fourth field are kept, so "10;A;B;" or "10;A" gives
            ' Nothing.
            If String.IsNullOrEmpty(Observacoes) Then
                Return Nothing
            End If

        Catch ex As Exception

        End Try
        Dim F As New UniaoDeFreguesiasUpdate.Freguesia With {
                .Cod_Freguesia = Cod_Freguesia,
                .NomeFreguesia = NomeFreguesia,
                .DesignacaoSimplificada = DesignacaoSimplificada,
                .Observacoes = Observacoes
                }
        Return F
    End Function
    Sub Save()
        Dim U As New UniaoDeFreguesiasUpdate(Core.Shared.BdItem.Misi)
        U.Save(l)
    End Sub
End Class

End Namespace
