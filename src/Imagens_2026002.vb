' Splits file rows that point both to an old evaluation and to a mobilization row, then undoes the
' rename done by Imagens_2026001. Each such row is copied as a new row tied only to the
' mobilization row. The original then keeps just its evaluation link, and the column is renamed
' back to FK_AvaliacaoDesempenho.
Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
Friend Class Imagens_2026002
    Inherits ImagensHelper
    Implements IUpdateBD

#Region "Propriedades"

    ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return SQL.BdItem.Imagens
        End Get
    End Property

    ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2026, 4, 13, 12, 50, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.002"
    End Function

#End Region
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The update runs only while the renamed column exists; after the final rename, a repeat
        ' run exits here.
        If Not VerificaExisteCampoTabela("Pessoal_AvaliacaoDesempenho", "FK_AvaliacaoDesempenho_Unused") Then Exit Sub

        ' Each copy keeps the file data and the mobilization link and gets 0 as its evaluation
        ' link. For example, a row with evaluation 10 and mobilization 55 yields a new row with 0
        ' and 55.
        Dim query As String = "INSERT INTO Pessoal_AvaliacaoDesempenho (FK_AvaliacaoDesempenho_Unused, NomeFicheiro, Ficheiro, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, FK_PessoalAvalDesempMobilizaEsc) "
        query &= "SELECT 0 AS FK_AvaliacaoDesempenho_Unused, NomeFicheiro, Ficheiro, GETDATE() AS CreatedOn, 'Imagens_2026002' AS CreatedBy, GETDATE() AS ModifiedOn, 'Imagens_2026002' AS ModifiedBy, FK_PessoalAvalDesempMobilizaEsc "
        query &= "FROM Pessoal_AvaliacaoDesempenho "
        query &= "WHERE (FK_PessoalAvalDesempMobilizaEsc <> 0) And (FK_AvaliacaoDesempenho_Unused <> 0) And (DeletedOn Is NULL) "
        SQL.X([Shared].BdItem.Imagens, query, SQL.EmptyParam)

        ' This must follow the insert, which filters on the value cleared here. The new copies
        ' hold 0 in the old column, so this statement does not touch them.
        query = "UPDATE Pessoal_AvaliacaoDesempenho SET FK_PessoalAvalDesempMobilizaEsc = 0 "
        query &= "WHERE (FK_AvaliacaoDesempenho_Unused <> 0) And (DeletedOn Is NULL) "
        SQL.X([Shared].BdItem.Imagens, query, SQL.EmptyParam)

        AlteraNomeCampoNaTabela("Pessoal_AvaliacaoDesempenho", "FK_AvaliacaoDesempenho_Unused", "FK_AvaliacaoDesempenho")
    End Sub

End Class
End Namespace
