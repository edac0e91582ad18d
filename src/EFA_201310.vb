' Adds a nullable FK_Professor column to S_Sumario and fills it by matching each row's
' NomeProfessor against NomeReduzido in D_Professor, which is read from GIAF_PRINCIPAL, not EFA.
' The names are gathered once and the professors are fetched in a single query. Each match becomes
' an UPDATE appended to one batch, which is sent at the end.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Namespace LorroTix
Friend Class EFA_201310
    Inherits EFAHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The column has to exist before the UPDATE batch below runs; INT NULL lets rows with no
        ' match stay empty.
        CriaCampo("FK_Professor", "S_Sumario", "INT NULL", Nothing)

        Dim dtST As DataTable = SQL.Q([Shared].BdItem.EFA, "SELECT * FROM S_Sumario WHERE NomeProfessor <> ''", SQL.EmptyParam)
        ' Distinct returns each name once, so the IN list below has no repeats.
        Dim professores As List(Of String) = Data.DataTables.Distinct(Of String)(dtST, "NomeProfessor")

        ' Each quote in a name is doubled before the name is wrapped in quotes, so a'b becomes
        ' 'a''b'. If no row has a name, the list becomes IN (''), but the loop then has no rows
        ' and nothing is updated.
        Dim dtPro As DataTable = SQL.Q([Shared].BdItem.GIAF_PRINCIPAL, "SELECT * FROM D_Professor WHERE NomeReduzido IN ('" & String.Join("', '", professores.Select(Function(p) Replace(p, "'", "''"))) & "')", SQL.EmptyParam)
        Dim cmd As String = ""
        For Each r As DataRow In dtST.Rows
            Dim pk_sumario As Integer = Data.DataRows.Try(r, "Pk_Sumario", 0)
            Dim nomeProfessor As String = Data.DataRows.Try(r, "NomeProfessor")

            ' DataTable.Select filters the professors already fetched, in memory, and needs the
            ' same quote doubling because its filter syntax also uses single-quoted strings.
            Dim rP() As DataRow = dtPro.Select("NomeReduzido = '" & Replace(nomeProfessor, "'", "''") & "'")
            ' A summary whose name has no matching professor gets no UPDATE, so its FK_Professor
            ' stays null.
            If rP.Length = 0 Then
                'Erro. Professor não encontrado
            Else
                ' If several professors share the same NomeReduzido, the first matching row
                ' supplies the key.
                cmd &= "UPDATE S_Sumario SET FK_Professor = " & Data.DataRows.Try(rP.FirstOrDefault, "PK_Professor") & " WHERE PK_Sumario = " & pk_sumario & "; "
            End If

        Next
        ' All matches go out in one round trip; an empty cmd means no row matched, so no statement
        ' is sent.
        If cmd <> "" Then SQL.X([Shared].BdItem.EFA, cmd, SQL.EmptyParam)
    End Sub
    Public Overrides Function Version() As String
        Return "2013.010"
    End Function
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 2, 25, 12, 11, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
End Namespace
