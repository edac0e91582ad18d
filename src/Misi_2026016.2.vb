' Defines a Misi database update step that loads an embedded CSV of postal codes and hands its
' whole text to AtualizaCodigosPostaisEmMassa. Run forwards the school key to MotherRun, and
' ChildRun holds this step's own work.
Namespace LorroTix
Partial Class Misi_2026016
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Misi
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.016"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 08, 24, 09, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)   
    End Sub


    ''' <summary>
    ''' The resource is decoded as UTF-8 before it is processed. pkEscola is not read here, so every
    ''' school gets the same data.
    ''' </summary>
    Public Overloads Overrides Sub ChildRun(pkEscola As Integer)
        ' Carrega o CSV com os códigos postais
        Dim jsonDados As String = EmbededResourceLoader.LoadEmbeddedText("Misi_2026016_CodigosPostais.csv", Text.Encoding.UTF8)
        
        ' Processa todos os dados com a função genérica
        AtualizaCodigosPostaisEmMassa(jsonDados)
    End Sub

    

End Class
End Namespace
