Imports InovarMais.Core

Namespace LorroTix
Class Gallerex_2009206
    Inherits GallerexHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualizacao 2009.206"

    Public Overrides Function Version() As String
        ' Returns the same number that appears in the class name and in _LogVersao, so all three
        ' should be kept in step when this update is copied.
        Return "2009.206"
    End Function

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return BD_GALLEREX
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Builds a new fixed timestamp on each read, so every call returns an equal value.
            Return New Date(2024, 12, 17, 9, 45, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Passes the school key unchanged to MotherRun, inherited from GallerexHelper.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Sets NomeProduto to VARCHAR(255) NULL. The column stays nullable, and names longer than
        ' 255 characters still cannot be stored.
        AlterarTamanhoCampoNaTabela("P_Produto", "NomeProduto", "VARCHAR(255) NULL")
    End Sub

End Class
End Namespace
