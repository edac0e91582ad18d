' Defines a Misi database update step that renames one unit in Cursos_UFCD. It sets the UFCD title
' of the row whose CodigoUFCD is R26522RA060OB03.
Imports InovarMais.Core
Namespace LorroTix
Class Misi_2026023
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Misi
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.023"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 10, 16, 11, 28, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overloads Overrides Sub ChildRun(pkEscola As Integer)
        ' The statement takes no parameters, so SQL.EmptyParam is passed. A rerun rewrites the
        ' same title, and an absent code updates no rows.
        SQL.X(InovarMais.Core.Shared.BdItem.Misi, "update Cursos_UFCD set UFCD = 'Implementar circuitos de corrente alternada' where CodigoUFCD = 'R26522RA060OB03'; ", SQL.EmptyParam)

    End Sub

End Class
End Namespace
