' An update step against the main database that adds a nullable integer FK_Sala column to
' M_EquipaPedagogicaActas through the inherited CriaCampo.
Imports InovarMais

Namespace LorroTix
Friend Class EFA_201701
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 31, 15, 35, 0)
        End Get
    End Property

    ''' <summary>
    ''' Shadows hides the base Run. This forwards the school key to the inherited MotherRun.
    ''' </summary>
    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("FK_Sala", "M_EquipaPedagogicaActas", "INT NULL")
    End Sub

    Public Overrides Function Version() As String
        Return "2017.001"
    End Function

End Class
End Namespace
