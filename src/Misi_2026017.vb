' Defines a Misi database update step that reapplies the postal code CSV embedded under the
' Misi_2026016 name. This time it calls AtualizaCodigosPostaisEmMassa with a second argument of
' 2000. Run forwards the school key to MotherRun, and ChildRun does the loading and the update.
Namespace LorroTix
Class Misi_2026017
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Misi
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.017"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 08, 25, 14, 15, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The resource is read as UTF-8 text and passed on whole. pkEscola is not used.
    ''' </summary>
    Public Overloads Overrides Sub ChildRun(pkEscola As Integer)
        ' Carrega o CSV com os códigos postais
        Dim jsonDados As String = EmbededResourceLoader.LoadEmbeddedText("Misi_2026016_CodigosPostais.csv", Text.Encoding.UTF8)
        
        ' Processa todos os dados com a função genérica
        AtualizaCodigosPostaisEmMassa(jsonDados, 2000)
    End Sub
End Class
End Namespace
