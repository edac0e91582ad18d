' Registers an EnsinoBasico update step that adds a bit column Migrado to D_DominioMeta. Bd,
' CreatedOn and Run shadow the CadernetaHelper members and implement IUpdateBD, so BDsUpdater sees
' these values when it calls through the interface. Run hands off to the inherited MotherRun.
Imports InovarMais

Namespace LorroTix
Friend Class Caderneta_2013001
    Inherits CadernetaHelper
    Implements IUpdateBD

    Public Shadows ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.EnsinoBasico
        End Get
    End Property

    Public Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 17, 11, 0, 0)
        End Get
    End Property

    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        '-> Adicionar o campo Migrado na tabela D_DominioMeta
        Me.CriaCampo("Migrado", "D_DominioMeta", "bit", Nothing)
    End Sub

    Public Overrides Function Version() As String
        Return "2013.001"
    End Function

End Class
End Namespace
