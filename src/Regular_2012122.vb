' Adds the MarcarSumariosPontualidadePorBloco bit column to C_ConfiguracaoSumarioTurma in BD_2
' through the inherited CriaCampo, with Run deferring to MotherRun.
Imports InovarMais.Core.[Shared]

Namespace LorroTix

#Region "Atualizações para Cadeia Nacional"

#Region "Atualização 2013-10-09"

    Friend Class Regular_2012122
        Inherits RegularHelper : Implements IUpdateBD
        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.BD_2
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2013, 10, 10, 11, 9, 0)
            End Get
        End Property

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The last argument is the text "0", whereas other steps pass Nothing when no value is
            ' wanted.
            CriaCampo("MarcarSumariosPontualidadePorBloco", "C_ConfiguracaoSumarioTurma", BDs.DataType.BIT, "0")
        End Sub

        Public Overrides Function Version() As String
            Return "2012.122"
        End Function
    End Class

#End Region

#End Region

End Namespace
