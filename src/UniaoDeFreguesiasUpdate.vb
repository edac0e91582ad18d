Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Writes parishes to Freguesias_MISI in the database given to the constructor, keyed on CodFreg: a
''' known code gets the names and Observacoes of the list, a new code is inserted.
''' </summary>
Public Class UniaoDeFreguesiasUpdate

    Public Class Freguesia
        Property Cod_Freguesia As String
        ''' <summary>The name as written (Freguesia column).</summary>
        Property NomeFreguesia As String
        ''' <summary>The name without accents (FreguesiaAscii column).</summary>
        Property DesignacaoSimplificada As String
        Property Observacoes As String
    End Class

    Private ReadOnly BDItem As [Shared].BdItem

    Public Sub New(bd As [Shared].BdItem)
        BDItem = bd
    End Sub

    Public Sub Save(lista As List(Of Freguesia))
        For Each f In lista
            SQL.X(BDItem, "IF EXISTS (SELECT 1 FROM Freguesias_MISI WHERE CodFreg = @CodFreg) " &
                  "UPDATE Freguesias_MISI SET Freguesia = @Freguesia, FreguesiaAscii = @FreguesiaAscii, Observacoes = @Observacoes WHERE CodFreg = @CodFreg " &
                  "ELSE INSERT INTO Freguesias_MISI (CodFreg, Freguesia, FreguesiaAscii, Observacoes) VALUES (@CodFreg, @Freguesia, @FreguesiaAscii, @Observacoes)",
                  SQL.Parameter("CodFreg", f.Cod_Freguesia), SQL.Parameter("Freguesia", f.NomeFreguesia), SQL.Parameter("FreguesiaAscii", f.DesignacaoSimplificada), SQL.Parameter("Observacoes", f.Observacoes))
        Next
    End Sub
End Class
End Namespace
