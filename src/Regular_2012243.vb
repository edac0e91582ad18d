' Adds the bit column MelhoriaSecundario to M_LinhaMatricula and fills it with 0 for rows still
' null, then with 1 for rows whose Fk_SituacaoMatricula is 8.
Imports N = InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012243
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.INOVARMAIS
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 06, 06, 18, 24, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The column has to exist before the two updates below refer to it.
        CriaCampo("MelhoriaSecundario", "M_LinhaMatricula", BDs.DataType.BIT, Nothing)
        N.Q(InovarMais.Core.Shared.BdItem.INOVARMAIS, "UPDATE M_LinhaMatricula SET MelhoriaSecundario = 0 WHERE MelhoriaSecundario IS NULL", N.EmptyParam)
        ' This runs after the zero fill, so rows with situation 8 end at 1 whether they held null
        ' or 0 before.
        N.Q(InovarMais.Core.Shared.BdItem.INOVARMAIS, "UPDATE M_LinhaMatricula SET MelhoriaSecundario = 1 WHERE Fk_SituacaoMatricula = 8", N.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        Return "2012.243"
    End Function
End Class
End Namespace
