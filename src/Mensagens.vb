Namespace LorroTix
''' <summary>
''' Unversioned helper run from Ident_2016012: creates D_Mensagens with the columns of
''' TORMERIO.Mensagen (Extra and IdAgrupador come later, in 2019.032 and 2023.018).
''' </summary>
Friend Class Mensagens
    Inherits IdentHelper

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()
        Dim colunas As New Dictionary(Of String, BDs.DataType)
        colunas("Remetente") = BDs.DataType.VARCHAR_255
        colunas("Destinatario") = BDs.DataType.VARCHAR_255
        colunas("DataEnvio") = BDs.DataType.DATETIME
        colunas("DataRecepcao") = BDs.DataType.DATETIME
        colunas("Importancia") = BDs.DataType.INT
        colunas("Assunto") = BDs.DataType.VARCHAR_500
        colunas("Mensagem") = BDs.DataType.VARCHAR_MAX
        colunas("Anexos") = BDs.DataType.VARCHAR_500
        colunas("Apagado") = BDs.DataType.BIT
        colunas("ApagadoDestinatario") = BDs.DataType.BIT
        ' CriaTabela leaves an existing table as it is; the key is PK_Mensagem.
        CriaTabela(TORMERIO.Tables.Mensagen, colunas, "PK_Mensagem")
    End Sub
End Class
End Namespace
