' Schema update for version 2009.138 on the Inovar database. When ME_ManualEscolar exists, it
' requests an Ativo field of type BIT on it, passing 1 as the last argument, and Run hands the
' work to the inherited MotherRun.
Namespace LorroTix
Friend Class Gallerex_2009138
    Inherits GallerexHelper
    Implements IUpdateBD
    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The existence check keeps this step from touching a database that lacks the table.
        If VerificaExisteTabela("ME_ManualEscolar") Then
            CriaCampo("Ativo", "ME_ManualEscolar", "BIT", "1")
        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2009.138"
    End Function


    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2014, 6, 16, 08, 50, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
End Class
End Namespace
