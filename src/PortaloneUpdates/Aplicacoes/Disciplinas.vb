Namespace LorroTix.PortaloneUpdates.Aplicacoes
Partial Public Class Disciplinas
    ''' <summary>
    ''' Applied once, then version "20190303_01" is stored in Versao.
    ''' </summary>
    Friend Class b20190303_01
        Inherits UtilizadorHelper
        Public Overrides Sub ChildRun()
            ' Rows that already exist get 0 in the new Publica column.
            Call CriaCampo("Publica", "Disciplina", BDs.DataType.BIT, 0)

            'Homologação não tem as Aplicações e os Perfis: Cria-os de novo. Sempre
            CreateRole(App.Portalone, "Diretor Turma")
        End Sub
        Public Overrides Function Version() As String
            Return "20190303_01"
        End Function

    End Class

End Class
End Namespace
