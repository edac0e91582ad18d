' Applies dated updates to the Pessoal database and provides helpers for adding a primary key,
' renaming a column and changing a column's type. Each Actualiza_ method exits at once when
' CheckVersaoBDJaExiste returns True for its version text; otherwise it adds a column or calls an
' ActualizacoesFuncoes routine. The helpers catch every exception and pass its message to
' EscreveLogErro instead of rethrowing, so a failed schema step does not stop the caller.
Imports System.Data
Imports System.Transactions
Imports Cache = InovarMais.Core.Cache
Imports InovarMais.Core
Imports LorroTix.DALPESSOAL
Imports LorroTix.SubSonicHelper
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALPESSOAL
Partial Friend Class ActualizacoesService

    Private Sub Actualiza_2013_07_24_00_00(versaoP As String)
        If CheckVersaoBDJaExiste(versaoP) Then
            Exit Sub
        End If

        CriaCampo("TipoValorPercent", "PessoalDescontos", "VARCHAR(50) NULL")
    End Sub
    Private Sub Actualiza_2013_07_30_00_00(versaoP As String)
        If CheckVersaoBDJaExiste(versaoP) Then
            Exit Sub
        End If

        ' The ids are passed as one parenthesised string, "(3, 33)", rather than as separate
        ' values.
        ActualizacoesFuncoes.UpdateValorDescontos_PessoalDesconto("(3, 33)", 2.25, "ATUALIZACAO 2013.007")

    End Sub

    Private Sub Actualiza_2013_07_31_00_00(versaoP As String)
        If CheckVersaoBDJaExiste(versaoP) Then
            Exit Sub
        End If

        ActualizacoesFuncoes.RetificaNumeroDiasFicheiroSS(2013, 7)

    End Sub

    Private Sub Actualiza_2013_08_01_00_00(versaoP As String)
        If CheckVersaoBDJaExiste(versaoP) Then
            Exit Sub
        End If

        ActualizacoesFuncoes.UpdateValorDescontos_PessoalDesconto("(14, 15, 16, 17)", 2.25, "ATUALIZACAO 2013.008")

    End Sub

    Private Sub ColocaPrimaryKey(Tabela As String, Campo As String)

        Try
            Dim strSQLVerifica As String = ""
            Dim dt As DataTable

            ' sp_pkeys returns one row per primary key column of the table, so zero rows means the
            ' table has no primary key yet.
            strSQLVerifica = "execute sp_pkeys @Tabela"
            dt = SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, strSQLVerifica, New System.Data.SqlClient.SqlParameter() {SQL.Parameter("Tabela", Tabela)})

            If dt.Rows.Count = 0 Then
                ' Table and column names are joined into the statement text because identifiers in
                ' ALTER TABLE cannot be parameters.
                strSQLVerifica = "ALTER TABLE " + Tabela + " ADD PRIMARY KEY (" + Campo + ")"
                ActualizacoesFuncoes.ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, strSQLVerifica)
            End If

        Catch exc As Exception
            EscreveLogErro("Colocar Primary Key no campo '" + Campo + "' na tabela '" + Tabela + "'", exc.Message)
        End Try

    End Sub
    Private Sub AlteraNomeCampo(Tabela As String, NomeCampo As String, NovoNomeCampo As String)

        Try
            Dim strSQLVerifica As String = ""

            ' If the old column is absent, the method does nothing, so running the rename again
            ' after it has succeeded changes nothing.
            If Not VerificaExisteCampoTabela(Tabela, NomeCampo) Then
                Exit Sub
            End If

            strSQLVerifica = "EXEC sp_rename @ObjectName, @NewName, 'COLUMN';"
            SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, strSQLVerifica, SQL.Parameter("ObjectName", Tabela + "." + NomeCampo), SQL.Parameter("NewName", NovoNomeCampo))

            ' Only a rename to RectificarRegistoFalta gets a follow-up step, which sets that
            ' column to 0 in every FaltasFuncionarios row.
            Select Case NovoNomeCampo
                Case "RectificarRegistoFalta"
                    strSQLVerifica = "UPDATE FaltasFuncionarios Set RectificarRegistoFalta = 0 "
                    SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, strSQLVerifica, SQL.EmptyParam)
            End Select

        Catch exc As Exception
            EscreveLogErro("Altera Nome Campo '" + NomeCampo + "' na tabela '" + Tabela + "'", exc.Message)
        End Try

    End Sub
    Public Sub AlteraTipoDeCampo(Tabela As String, NomeCampo As String, NovoTipo As String)

        Try
            Dim strSQLVerifica As String = ""

            If Not VerificaExisteCampoTabela(Tabela, NomeCampo) Then
                Exit Sub
            End If

            ' NovoTipo is inserted as raw SQL, so it must be a complete type clause such as
            ' "VARCHAR(50) NULL".
            strSQLVerifica = "ALTER TABLE " + Tabela + " ALTER COLUMN " + NomeCampo + " " + NovoTipo + ";"
            ActualizacoesFuncoes.ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, strSQLVerifica)
        Catch exc As Exception
            EscreveLogErro("Altera Tipo de Campo '" + NomeCampo + "' na tabela '" + Tabela + "'", exc.Message)
        End Try

    End Sub

End Class
End Namespace
