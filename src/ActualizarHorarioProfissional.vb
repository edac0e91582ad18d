' Moves the professor link on schedule dates into a separate link table on the professor
' provider's database. Run first renames the FK_DoProfessor column in H_HorarioDatas to a _UNUSED
' name. Only when H_HorarioProfessores does not yet exist does Run create it and call MigrarDados,
' which copies from that renamed column.
Imports InovarMais.Core

Namespace LorroTix
Partial Class ActualizarHorarioProfissional
    Inherits IdentHelper

    Private _CONN_PROF As String = ""
    Private _ProviderProf As String = "SubSonicProviderProfissional"

    Public Overrides Sub ChildRun(pkEscola As Integer)
    End Sub

    Public Overrides Function Version() As String
        Return ""
    End Function

    Public Sub Run()
        _CONN_PROF = SubSonic.DataService.GetInstance(_ProviderProf).DefaultConnectionString
        ' If the database cannot be reached, the whole update is skipped without error.
        If (Not SQL.CanConnectTo(_CONN_PROF)) Then
            Return
        End If

        Dim tableName As String = "H_HorarioProfessores"
        Dim tableDatas As String = "H_HorarioDatas"
        Dim fieldName As String = "FK_DoProfessor"

        ' On a later run the original column name is gone, so the rename happens once.
        If AtualizacaoAccoesDisciplinares.VerificaExisteCampoTabela(_CONN_PROF, tableDatas, fieldName) Then
            AtualizacaoAccoesDisciplinares.AlteraNomeCampoNaTabela(_CONN_PROF, tableDatas, fieldName, fieldName + "_UNUSED")
        End If

        ' Data is copied only when the table is first created, so reruns add no duplicate rows.
        If Not AtualizacaoAccoesDisciplinares.VerificaExisteTabela(_CONN_PROF, tableName) Then
            Dim toCreate = New Dictionary(Of String, String)()
            toCreate("FK_HorarioDatas") = "INT NOT NULL"
            toCreate("FK_Professor") = "INT NOT NULL"
            AtualizacaoAccoesDisciplinares.CriaTabela(_CONN_PROF, tableName, toCreate, "")

            MigrarDados(_CONN_PROF)
        End If
    End Sub

    Private Sub MigrarDados(cnnstr As String)
        Dim query As String
        ' Rows whose professor is 0 are skipped, and the creator name has its single quotes
        ' doubled.
        query = "INSERT INTO H_HorarioProfessores (FK_HorarioDatas, FK_Professor, CreatedOn, CreatedBy)" &
            " SELECT DISTINCT PK_HorarioDatas, FK_DoProfessor_UNUSED, GETDATE(), '" & Replace(By(), "'", "''") & "'" &
            " FROM H_HorarioDatas WHERE FK_DoProfessor_UNUSED != 0"
        SQL.X(cnnstr, query, SQL.EmptyParam)
    End Sub

End Class
End Namespace
