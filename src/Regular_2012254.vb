' Renames the reason text inserted by Regular_2012253 in D_MotivoNaoSujeitoAvaliacao, on the
' database returned by Bd.
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' O motivo "Unid. A. Mutidificiência" é renomeado para "Unid. A. Multideficiência".
''' </summary>
Friend Class Regular_2012254
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The Where clause must match the old text character for character; when no row holds it,
        ' the update changes nothing, and rows that already hold the new text are left untouched.
        SQL.Q(Bd, "Update D_MotivoNaoSujeitoAvaliacao Set Motivo ='Unid. A. Multideficiência' Where Motivo ='Unid. A. Mutidificiência'", SQL.EmptyParam)
    End Sub

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.254"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Galmelio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 9, 26, 12, 24, 00)
        End Get
    End Property
End Class
End Namespace
