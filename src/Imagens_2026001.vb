' Moves file rows of Pessoal_AvaliacaoDesempenho in the Imagens database from an evaluation link
' to a PessoalAvalDesempenhoMobilizaEsc link. ChildRun calls CriaCampo for
' FK_PessoalAvalDesempMobilizaEsc, then MigraAnexos fills that column, then FK_AvaliacaoDesempenho
' is renamed to FK_AvaliacaoDesempenho_Unused, the name Imagens_2026002 checks for. MigraAnexos
' reads the evaluation keys from Imagens and looks up the evaluations and their mobilization rows
' in the Pessoal database. It then sends all updates as one batch.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Imagens_2026001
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
            Return New DateTime(2026, 4, 6, 18, 10, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2026.001"
    End Function

#End Region
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Order matters: MigraAnexos writes the column passed to CriaCampo just before it, and it
    ''' reads FK_AvaliacaoDesempenho under its old name, so it has to run between these two calls.
    ''' MigraAnexos logs its own errors instead of throwing, so the rename still runs when the
    ''' migration fails.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("FK_PessoalAvalDesempMobilizaEsc", "Pessoal_AvaliacaoDesempenho", BDs.DataType.INT, 0)
        MigraAnexos()
        AlteraNomeCampoNaTabela("Pessoal_AvaliacaoDesempenho", "FK_AvaliacaoDesempenho", "FK_AvaliacaoDesempenho_Unused")
    End Sub

    Private Sub MigraAnexos()
        Try
            Dim query As String

            'Vai buscar todas as avaliação com anexos do PA
            query = "SELECT FK_AvaliacaoDesempenho "
            query &= "From Pessoal_AvaliacaoDesempenho "
            query &= "WHERE (DeletedON IS NULL) "
            Dim dtDadosPA As DataTable = SQL.Q([Shared].BdItem.Imagens, query, SQL.EmptyParam)

            If dtDadosPA.Rows.Count = 0 Then Exit Sub

            ' Distinct collapses file rows that share an evaluation, so each evaluation is handled
            ' once. The same list feeds both IN clauses below.
            Dim ListaPA As List(Of Integer) = dtDadosPA.Distinct("FK_AvaliacaoDesempenho").ToList
            query = "SELECT * FROM PessoalAvaliacaoDesempenho WHERE (PK_PessoalAvalDesempenho IN " & BuildIN(ListaPA, "-1") & ")"
            Dim dtPA As DataTable = SQL.Q([Shared].BdItem.Pessoal, query, SQL.EmptyParam)

            query = "SELECT * FROM PessoalAvalDesempenhoMobilizaEsc "
            ' Mobilization rows are candidates only if they were created by 'Atualização 2013.454'
            ' and are not deleted.
            query &= "WHERE (Fk_PessoalAvalDesempenho IN " & BuildIN(ListaPA, "-1") & ") AND (CreatedBy = 'Atualização 2013.454') AND (DeletedON IS NULL)"
            Dim dtAvaliacaoEsc As DataTable = SQL.Q([Shared].BdItem.Pessoal, query, SQL.EmptyParam)

            Dim ListaOfCommands As New List(Of String)

            For Each PA In ListaPA
                Dim rowPA = dtPA.Select("PK_PessoalAvalDesempenho = " & PA & "")
                If rowPA Is Nothing OrElse rowPA.Count = 0 Then Continue For
                ' The value is read from MobilizaEscalao_Unused; an evaluation with 0 there has
                ' nothing to migrate.
                Dim mobilizaEscalao = rowPA(0).Try("MobilizaEscalao_Unused", 0)
                If mobilizaEscalao = 0 Then Continue For
                Dim PKAvaliacaoEsc As Integer = 0


                ' Example: evaluation 10 with MobilizaEscalao_Unused 3 matches a mobilization row
                ' with Fk_PessoalAvalDesempenho 10, MobilizaEscalao 3 and PK 55, so PKAvaliacaoEsc
                ' becomes 55.
                Dim rowAvalEsc = dtAvaliacaoEsc.Select("Fk_PessoalAvalDesempenho = " & PA & " AND MobilizaEscalao = " & mobilizaEscalao & "")
                If rowAvalEsc Is Nothing OrElse rowAvalEsc.Count = 0 Then
                    'Avaliações que foram eliminadas e tem mobilizaEscalao
                    If rowPA(0).Try(Of String)("DeletedBy", "") = "Atualização 2013.454" Then
                        Dim fk_pessoal As Integer = rowPA(0).Try("FK_Pessoal", 0)
                        Dim anoLetivo As Integer = rowPA(0).Try("AnoLetivo", 0)
                        Dim codAvaliacao As String = rowPA(0).Try("CodAvaliacao", "0")
                        Dim escalaoAtual As Integer = rowPA(0).Try("EscalaoAtual", 0)
                        Dim rowAval = dtPA.Select("FK_Pessoal = " & fk_pessoal & " AND Anoletivo = " & anoLetivo & " AND CodAvaliacao = " & codAvaliacao & " AND EscalaoAtual = " & escalaoAtual & " AND DeletedON IS NULL")
                        If rowAval Is Nothing OrElse rowAval.Count = 0 Then Continue For
                        rowAvalEsc = dtAvaliacaoEsc.Select("Fk_PessoalAvalDesempenho = " & rowAval(0).Try("PK_PessoalAvalDesempenho", 0) & " AND MobilizaEscalao = " & mobilizaEscalao & "")
                        If rowAvalEsc Is Nothing OrElse rowAvalEsc.Count = 0 Then Continue For
                        PKAvaliacaoEsc = rowAvalEsc(0).Try("PK_PessoalAvalDesempenhoMobilizaEsc", 0)
                    End If
                Else
                    PKAvaliacaoEsc = rowAvalEsc(0).Try("PK_PessoalAvalDesempenhoMobilizaEsc", 0)
                End If

                If PKAvaliacaoEsc = 0 Then Continue For
                ListaOfCommands.Add("UPDATE Pessoal_AvaliacaoDesempenho SET FK_PessoalAvalDesempMobilizaEsc = " & PKAvaliacaoEsc & " WHERE (FK_AvaliacaoDesempenho = " & PA & ") AND (DeletedON IS NULL) ")
            Next

            ' All updates are joined with semicolons into a single call, and nothing is sent when
            ' no evaluation matched.
            If ListaOfCommands.Count > 0 Then SQL.X([Shared].BdItem.Imagens, String.Join(";", ListaOfCommands), SQL.EmptyParam)
        Catch ex As Exception
            ' A failure is written to the Log table with the escaped exception text and then
            ' swallowed.
            Dim query As String = "INSERT INTO Log (IP, Tipo, Descricao, Ficheiro, NomeFicheiro, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            query &= "VALUES ('', 'ERRO ATUALIZAÇÃO 2026001', '" & ex.ToString.EscapeToSql & "', NULL, '', GETDATE(), 'Imagens_2026001', GETDATE(), 'Imagens_2026001')"
            SQL.X([Shared].BdItem.Imagens, query, SQL.EmptyParam)
        End Try
    End Sub
End Class
End Namespace
