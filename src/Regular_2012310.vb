' Adds two columns to the EquipaPedagogicaActasOutrosElemento table through the inherited
' CriaCampo: an integer FK_Utilizador, passed 0 as its last argument, and a 255-character text
' EMail, passed Nothing. The table name comes from a DALENSINOBASICO constant rather than a
' literal, and ChildRun ignores pkEscola.
Namespace LorroTix

    Friend Class Regular_2012310
        Inherits RegularHelper
        Implements IUpdateBD

        ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return Core.Shared.BdItem.Ensino
            End Get
        End Property

        ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2018, 2, 2, 15, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.310"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("FK_Utilizador", DALENSINOBASICO.Tables.EquipaPedagogicaActasOutrosElemento, BDs.DataType.INT, 0)
            CriaCampo("EMail", DALENSINOBASICO.Tables.EquipaPedagogicaActasOutrosElemento, BDs.DataType.VARCHAR_255, Nothing)
        End Sub
    End Class

End Namespace
