' Adds three fields to D_Escola through the base helper CriaCampo: TipoDocIdent as INT,
' NumeroDocIdent as VARCHAR(32) and ValidadeDocIdent as DATETIME.
Namespace LorroTix
    Friend Class Ident_2026003
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.MSSQL
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2026, 3, 11, 10, 10, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2026.003"
        End Function

        Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaCampo("TipoDocIdent", "D_Escola", BDs.DataType.INT)
            ' Here the type is passed as SQL text, while the calls on either side pass a
            ' BDs.DataType member.
            CriaCampo("NumeroDocIdent", "D_Escola", "VARCHAR(32)")
            CriaCampo("ValidadeDocIdent", "D_Escola", BDs.DataType.DATETIME)
        End Sub

    End Class
End Namespace
