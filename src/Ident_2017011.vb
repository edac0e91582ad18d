' Schema step that creates D_MotivosSumarioNaoNumerado with a Designacao text column and an Ativo
' bit flag. Unlike Ident_2017016, it seeds no rows and ignores the result of CriaTabela.
Namespace LorroTix
Friend Class Ident_2017011
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 10, 11, 17, 30, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim nometabela As String = "D_MotivosSumarioNaoNumerado"

        Dim ColunasHistorico As New Dictionary(Of String, BDs.DataType)
        ' Designacao uses VARCHAR_4000, wider than the VARCHAR_255 that Ident_2017016 uses for its
        ' Motivo column.
        ColunasHistorico("Designacao") = Bds.DataType.VARCHAR_4000
        ColunasHistorico("Ativo") = Bds.DataType.BIT
        CriaTabela(nometabela, ColunasHistorico, "")

    End Sub

    Public Overrides Function Version() As String
        Return "2017.011"
    End Function
End Class
End Namespace
