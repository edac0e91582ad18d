' Adds two nonclustered covering indexes, one on M_Encargo by NumeroRDF and one on
' M_EncargoProduto by FK_Encargo, as Gallerex update step 2009.188. Run forwards to the inherited
' MotherRun, and ChildRun issues the DDL.
Imports InovarMais.Core
Namespace LorroTix
Friend Class Gallerex_2009188
    Inherits GallerexHelper
    Implements IUpdateBD

    Dim _LogVersao As String = "Atualizacao 2009.188"

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' Both statements share one Try. An error from the first one, such as the index already
        ' existing, skips the second, and any error is swallowed so the step carries on.
        Try
            ' INCLUDE stores the listed columns in the index leaf level. Queries that filter on
            ' NumeroRDF and read only these columns can then be answered from the index alone.
            Core.SQL.X([Shared].BdItem.Gallerex, "CREATE NONCLUSTERED INDEX [idx_Enc_Set_DataRDF] ON [dbo].[M_Encargo] ([NumeroRDF]) INCLUDE ([PK_Encargo],[FK_Setor],[DataRDF])")
            Core.SQL.X([Shared].BdItem.Gallerex, "CREATE NONCLUSTERED INDEX [idx_EncPr_FKP_Iva] ON [dbo].[M_EncargoProduto] ([FK_Encargo]) INCLUDE ([PK_EncargoProduto],[FK_Produto],[PrecoSemIva],[FK_Iva])")
        Catch
            Dim Msg As String = ""
        End Try

    End Sub

    Public Overrides Function Version() As String
        Version = "2009.188"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 4, 12, 18, 16, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)

    End Sub
End Class
End Namespace
