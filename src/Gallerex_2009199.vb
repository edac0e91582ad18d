Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Gallerex_2009199
    Inherits GallerexHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Label for this step, carrying the same number that Version returns.
    ''' </summary>
    Dim _LogVersao As String = "Atualizacao 2009.199"


    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex

        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            ' Fixed timestamp for this step, built fresh on each read, with no time zone kind set.
            Return New Date(2022, 5, 18, 15, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        ' Returns the version string with an explicit Return rather than by assigning to the
        ' function name.
        Return "2009.199"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Satisfies IUpdateBD.Run by passing the school key on to the inherited MotherRun.
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds the nullable bit column NaoImportaEmentasSIGE to D_Configuracoes, with "0" given as
        ' its default value.
        CriaCampo("NaoImportaEmentasSIGE", "D_Configuracoes", "BIT NULL", "0")
    End Sub

End Class
End Namespace
