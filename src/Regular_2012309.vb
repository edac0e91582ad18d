' Adds a bit column Ativo to D_ActividadesNaoLectivas through the inherited CriaCampo, passing
' Nothing as its last argument, and then sets ativo = 1 on every existing row.
Namespace LorroTix

    Friend Class Regular_2012309
        Inherits RegularHelper
        Implements IUpdateBD

        ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Ensino
            End Get
        End Property

        ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2018, 1, 25, 9, 33, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            CriaCampo("Ativo", "D_ActividadesNaoLectivas", BDs.DataType.BIT, Nothing)

            ' The update has no filter and runs after the column exists, so all rows present at
            ' that moment start active.
            Core.SQL.X(Core.Shared.BdItem.Ensino, "update D_ActividadesNaoLectivas set ativo = 1")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.309"
        End Function
    End Class

End Namespace
