' GEST update 2025.010 adds subject 12316 to DisciplinasMISI when it is missing. ChildRun looks up
' the key with SQL.Q, and only when that lookup returns no rows does it build an INSERT by string
' concatenation and run it with SQL.X.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]

Namespace LorroTix
Class Misi_2025010
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.010"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 9, 16, 10, 55, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' criar disciplina Oficina de Artes - CCH (AV-FE OPÇÃO 12º)
        Dim codDisc As Integer = 12316
        ' The name is spliced into the SQL between single quotes, so it must contain no
        ' apostrophe.
        Dim disciplina As String = "Oficina de Artes - CCH (AV-FE OPÇÃO 12º)"

        Dim cSql = "SELECT PK_DisciplinasMISI FROM DisciplinasMISI WHERE (CodDisc = " & codDisc & ") GROUP BY PK_DisciplinasMISI"
        Dim dt = SQL.Q(BdItem.GEST, cSql, SQL.EmptyParam)

        If dt.Rows.Count = 0 Then
            cSql = "INSERT INTO DisciplinasMISI (CodDisc, Disciplina, TemParametro, Observacoes, PreEscolar, BasReg1C, BasReg2C, BasReg3C, BasRec1C, BasRec2C, BasRec3C, Sec_Regular_CursosGeral, Sec_Regular_CursosCH, Sec_Regular_CursosTecnologicos, Sec_Regular_Artistico, Sec_PlanosProprios, Sec_Profissional, Sec_Recorrente_CursosCH, Sec_Recorrente_CursosTecnologicos "
            cSql &= ", Sec_Recorrente_Artistico, CEF, EFA, Artistico_Musica, Artistico_Danca, CET, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy, BasVocacional, Sec_Artistico_ArtesVisuaisEAudioVisuais, Sec_Artistico_Musica, Sec_Artistico_Danca, Sec_Recorrente_ArtesVisuaisEAudioVisuais, Sec_Vocacional) "
            ' Values match the column list by position: the first 'X' lands in
            ' Sec_Regular_CursosCH and the second in Sec_Recorrente_CursosCH, while every other
            ' flag gets ''.
            cSql &= "VALUES (" & codDisc & ", '" & disciplina & "', '', '', '', '', '', '', '', '', '', '', 'X', '', '', '', '', 'X', '', "
            ' CreatedOn and ModifiedOn take the server time from GETDATE(), and both author fields
            ' carry the update label. The 16 values here match the 16 columns in the second part
            ' of the column list.
            cSql &= "'', '', '', '', '', '', GETDATE(), 'Atualização 2025.010', GETDATE(), 'Atualização 2025.010', '', '', '', '', '', '')"

            SQL.X(BdItem.GEST, cSql, SQL.EmptyParam)
        End If

    End Sub

End Class



End Namespace
