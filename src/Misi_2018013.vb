' Backs up the DisciplinasMISI table once, then fills its teaching-level flags in two SQL passes
' against the MISI database. The backup copies the table into a table named with the suffix
' _Ate2018_UNUSED, but only when that table is absent. Phase 1 sets one flag on the row with
' CodDisc 10002, and phase 2 sets every flag to 'x' on rows where all 27 flags are empty. Both
' phases stamp ModifiedOn and ModifiedBy, and their order matters because phase 1 changes which
' rows phase 2 selects.
Namespace LorroTix
Class Misi_2018013
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2018.013"
    End Function
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 10, 4, 17, 17, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Backup
        Dim TableName As String = DALMISI.Tables.DisciplinasMISI & "_Ate2018_UNUSED"
        ' SELECT INTO fails when the target table already exists. The check lets the update run
        ' again without error and keeps the first copy, taken before any flags changed.
        If Not VerificaExisteTabela(TableName) Then
            Dim Backup = "SELECT * INTO dbo." & TableName & " FROM " & DALMISI.Tables.DisciplinasMISI
            InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.MISI, Backup, InovarMais.Core.SQL.EmptyParam)
        End If

        'Fase 1
        Dim Fase1 = "UPDATE " & DALMISI.Tables.DisciplinasMISI & " SET " & DALMISI.DisciplinasMISI.Columns.ModifiedOn & " = GETDATE(), " & DALMISI.DisciplinasMISI.Columns.ModifiedBy & " = '" & Replace(By(), "'", "''") & "', " & DALMISI.DisciplinasMISI.Columns.BasReg1C & " = 'x' WHERE " & DALMISI.DisciplinasMISI.Columns.CodDisc & " = 10002"
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.MISI, Fase1, InovarMais.Core.SQL.EmptyParam)

        'Fase 2
        Dim ColnsUpdate As New List(Of String) From {DALMISI.DisciplinasMISI.Columns.PreEscolar, DALMISI.DisciplinasMISI.Columns.BasReg1C, DALMISI.DisciplinasMISI.Columns.BasReg2C, DALMISI.DisciplinasMISI.Columns.BasReg3C, DALMISI.DisciplinasMISI.Columns.BasRec1C, DALMISI.DisciplinasMISI.Columns.BasRec2C, DALMISI.DisciplinasMISI.Columns.BasRec3C, DALMISI.DisciplinasMISI.Columns.Sec_Regular_CursosGeral, DALMISI.DisciplinasMISI.Columns.Sec_Regular_CursosCH, DALMISI.DisciplinasMISI.Columns.Sec_Regular_CursosTecnologicos, DALMISI.DisciplinasMISI.Columns.Sec_Regular_Artistico, DALMISI.DisciplinasMISI.Columns.Sec_PlanosProprios, DALMISI.DisciplinasMISI.Columns.Sec_Profissional, DALMISI.DisciplinasMISI.Columns.Sec_Recorrente_CursosCH, DALMISI.DisciplinasMISI.Columns.Sec_Recorrente_CursosTecnologicos, DALMISI.DisciplinasMISI.Columns.Sec_Recorrente_Artistico, DALMISI.DisciplinasMISI.Columns.Cef, DALMISI.DisciplinasMISI.Columns.Efa, DALMISI.DisciplinasMISI.Columns.Artistico_Musica, DALMISI.DisciplinasMISI.Columns.Artistico_Danca, DALMISI.DisciplinasMISI.Columns.Cet, DALMISI.DisciplinasMISI.Columns.BasVocacional, DALMISI.DisciplinasMISI.Columns.Sec_Artistico_ArtesVisuaisEAudioVisuais, DALMISI.DisciplinasMISI.Columns.Sec_Artistico_Musica, DALMISI.DisciplinasMISI.Columns.Sec_Artistico_Danca, DALMISI.DisciplinasMISI.Columns.Sec_Recorrente_ArtesVisuaisEAudioVisuais, DALMISI.DisciplinasMISI.Columns.Sec_Vocacional}
        ' For columns A and B this yields "... A = 'x', B = 'x' WHERE ISNULL(A, '') = '' AND
        ' ISNULL(B, '') = ''". A row is updated only when every flag is NULL or empty, so rows
        ' with any flag set are skipped, and a second run matches nothing.
        Dim Fase2 = "UPDATE " & DALMISI.Tables.DisciplinasMISI & " SET " & DALMISI.DisciplinasMISI.Columns.ModifiedOn & " = GETDATE(), " & DALMISI.DisciplinasMISI.Columns.ModifiedBy & " = '" & Replace(By(), "'", "''") & "', " & String.Join(", ", ColnsUpdate.Select(Function(x) x & " = 'x'").ToArray) & " WHERE " & String.Join(" AND ", ColnsUpdate.Select(Function(x) "ISNULL(" & x & ", '') = ''").ToArray)
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.MISI, Fase2, InovarMais.Core.SQL.EmptyParam)

    End Sub

End Class
End Namespace
