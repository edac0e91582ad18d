' Adds a DisponivelMunicipio column to the DocumentosAlunos table of the Imagens database. Run
' passes pkEscola to the inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2020009
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 5, 31, 22, 35, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.009"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' The type text already carries NULL, and the fourth argument is the string 0 rather than
        ' the integer 0 used in some other steps.
        CriaCampo("DisponivelMunicipio", "DocumentosAlunos", "BIT NULL", "0")
    End Sub

End Class
End Namespace
