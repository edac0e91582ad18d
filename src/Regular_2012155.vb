' Recomputes the description and positive flag of both proposed grades from their numeric value
' for the selected enrolment-grade rows, then writes the changes as one batch. The loop only
' builds UPDATE text, and the single N.X call after it sends the whole batch, so nothing is
' written until every row has been read.
Imports InovarMais.Core.Extensions.Data
Imports N = InovarMais.Core.SQL

Namespace LorroTix
Class Regular_2012155
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.INOVARMAIS
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 04, 16, 16, 0, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Reads both proposed grades with their stored descriptions and flags, joining turma,
        ' enrolment, enrolment line and grade rows, limited by FK_Ano and AnoLectivo.
        Dim dt As DataTable = N.Q(InovarMais.Core.Shared.BdItem.INOVARMAIS, "select PK_LinhaMatriculaNota, NotaProposta1P, NotaProposta1PDescricao, NotaProposta1PPositiva, NotaProposta2P, NotaProposta2PDescricao, NotaProposta2PPositiva from M_Turma join M_Matricula on PK_Turma = FK_Turma join M_LinhaMatricula on PK_Matricula = FK_Matricula join M_LinhaMatriculaNotas on PK_LinhaMatricula = FK_LinhaMatricula where FK_Ano in (14, 15, 16) and AnoLectivo = 2013", N.EmptyParam)
        Dim sql As String = ""
        For Each row As DataRow In dt.Rows
            Dim PK_LinhaMatriculaNota As Integer = row.Try("PK_LinhaMatriculaNota", 0)
            ' A row whose key comes back as 0, the fallback given to Try, gets no update.
            If PK_LinhaMatriculaNota = 0 Then Continue For
            Dim np1p As String = row.Try("NotaProposta1P")
            Dim np1pd As String = row.Try("NotaProposta1PDescricao")
            Dim np1pp As Boolean = row.Try("NotaProposta1PPositiva", False)
            Dim np2p As String = row.Try("NotaProposta2P")
            Dim np2pd As String = row.Try("NotaProposta2PDescricao")
            Dim np2pp As Boolean = row.Try("NotaProposta2PPositiva", False)
            ' A non-numeric grade leaves its stored description and flag unchanged, because no
            ' statement is appended for it.
            If IsNumeric(np1p) Then
                ' The string converts to Integer, so "12" gives description "12" and flag 1, while
                ' "9" gives "9" and flag 0; only values above 9 count as positive.
                Dim np1pi As Integer = np1p
                np1pd = np1pi.ToString()
                np1pp = (np1pi > 9)
                sql &= "update M_LinhaMatriculaNotas set NotaProposta1PDescricao = '" & np1pd & "', NotaProposta1PPositiva = " & If(np1pp, 1, 0) & " where PK_LinhaMatriculaNota = " & PK_LinhaMatriculaNota & "; "
            End If

            ' The second grade is handled independently, so one row can receive zero, one or two
            ' statements.
            If IsNumeric(np2p) Then
                Dim np2pi As Integer = np2p
                np2pd = np2pi.ToString()
                np2pp = (np2pi > 9)
                sql &= "update M_LinhaMatriculaNotas set NotaProposta2PDescricao = '" & np2pd & "', NotaProposta2PPositiva = " & If(np2pp, 1, 0) & " where PK_LinhaMatriculaNota = " & PK_LinhaMatriculaNota & "; "
            End If
        Next
        ' One call sends every appended statement, and it is made even when the loop appended
        ' none.
        N.X(InovarMais.Core.Shared.BdItem.INOVARMAIS, sql, N.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.155"
    End Function
End Class
End Namespace
