' Runs dated, one-off updates against the basic database, each a private step of this partial
' class. Some steps patch 2012 rows in place with SQL.X. Others add columns or tables through
' CriaCampo and CriaTabela. One step moves act attachments into the images database and links each
' new file row back to its act through a new junction table.
Imports System.Data.SqlClient
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core

Imports i9.Services
Imports LorroTix.SubSonicHelper
Imports InovarMais.Avaliacoes

Imports LorroTix.ModuleTypes

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService
        Private Sub Actualiza_2013_07_15_13_30_00()
            ' Only rows whose final is null are touched, so running this again changes nothing
            ' more.
            SQL.X(ConnString.Basico,
                  "update M_ExameSecundario set final = ExamePontos where final is null and anolectivo = 2012")
        End Sub

        Private Sub Actualiza_2013_07_15_17_20_00(versao As String)
            ' Zero first-phase marks for 2012 become -1, stamped with the By(versao) value. Rows
            ' already at -1 no longer match, so a rerun has no effect.
            SQL.X(ConnString.Basico,
                  "UPDATE D_RegistoExames SET NotaExame1Fase = -1, ModifiedBy = '" & By(versao) &
                  "', ModifiedOn = GETDATE() WHERE NotaExame1Fase = 0 AND AnoLectivo = 2012")
        End Sub

        Private Sub Actualiza_2013_07_15_18_50_00(versao As String)
            ' Same pattern for the second phase, but with -2 as the replacement value.
            SQL.X(ConnString.Basico,
                  "UPDATE D_RegistoExames SET NotaExame2Fase = -2, ModifiedBy = '" & By(versao) &
                  "', ModifiedOn = GETDATE() WHERE NotaExame2Fase = 0 AND AnoLectivo = 2012")


            CriaNovoTipoUtilizadorPrograma("Matricula")
        End Sub

        Private Sub Actualiza_2013_07_16_15_20_00()
            CriaCampo("DataFimAvaliacoes", "D_EpocasMatriculaElectronica", "DATETIME NULL")
        End Sub

        Private Sub Actualiza_2013_07_17_17_30_00()
            CriaCampo("NumeroAta", "M_EquipaPedagogicaActas", "varchar(50)")
            ' The junction table holds two INT columns pairing a file row with an act row.
            Dim campos = New Dictionary(Of String, String)
            campos("FK_FicheirosEquipaPedagogicaActas") = "INT"
            campos("FK_EquipaPedagogicaAta") = "INT"
            CriaTabela("M_EquipaPedagogicaAtasFicheiro", campos)
            ' Only acts that have an attachment are read, so acts without one get no link row.
            Dim query = " select PK_EquipaPedagogicaActas, Anexo, NomeFicheiroAnexo from M_EquipaPedagogicaActas where M_EquipaPedagogicaActas.Anexo is not null "

            ' Acts are read from the Basico connection, while files are written through Imagens,
            ' so the two inserts are separate statements and do not share a transaction.
            Dim t = SQL.Q(ConnString.Basico, query)
            For Each row As DataRow In t.Rows
                Dim nome = row.Try("NomeFicheiroAnexo")
                ' A missing key reads as 0.
                Dim pk = row.Try("PK_EquipaPedagogicaActas", 0)
                Dim bytes = row.Try("Anexo", New Byte() {})

                Dim query3 = " insert into FicheirosEquipaPedagogicaActas(Ficheiro,Nome) values(@Ficheiro,@Nome); select cast(SCOPE_IDENTITY() as int)"

                ' A null file name is stored as an empty string, and an unreadable attachment as
                ' an empty byte array.
                ' The new file's key is the identity produced by this insert, returned in the
                ' same batch.
                Dim newpk = SQL.Q(ConnString.Imagens, query3, New SqlParameter("@Ficheiro", bytes), New SqlParameter("@Nome", If(nome, String.Empty))).FirstCell(Of Integer)(0)

                ' When the read identity is 0, the link row is skipped rather than pointing at a
                ' file that has no key.
                If newpk = 0 Then Continue For

                ' FormatWith fills in the two integer keys; for example, newpk 57 and pk 12 give
                ' values(57,12).
                SQL.X(ConnString.Basico, " insert into M_EquipaPedagogicaAtasFicheiro" +
                          "(FK_FicheirosEquipaPedagogicaActas,FK_EquipaPedagogicaAta) values({0},{1})".FormatWith(newpk, pk))
            Next
        End Sub

        Private Sub Actualiza_2013_07_22_11_00_00()
            ' Both lookup tables have nullable code and designation columns.
            Dim camposAutocarro = New Dictionary(Of String, String)
            camposAutocarro("CodigoAutocarro") = " varchar(50) null "
            camposAutocarro("DesignacaoAutocarro") = "varchar(100) null "
            CriaTabela("D_AutocarroEscolar", camposAutocarro)


            Dim camposParagem = New Dictionary(Of String, String)
            camposParagem("CodigoParagem") = " varchar(50) null "
            camposParagem("DesignacaoParagem") = "varchar(100) null "
            CriaTabela("D_ParagemAutocarro", camposParagem)


            ' Each row ties FK_Matricula to five bus and stop key pairs, one per weekday-named
            ' suffix, plus free-text schedule, stop and locality columns.
            Dim campos = New Dictionary(Of String, String)
            campos("FK_Matricula") = "int"
            campos("FK_AutocarroEscolarSegunda") = "int "
            campos("FK_ParagemAutocarroSegunda") = "int "
            campos("FK_AutocarroEscolarTerca") = "int "
            campos("FK_ParagemAutocarroTerca") = "int "
            campos("FK_AutocarroEscolarQuarta") = "int "
            campos("FK_ParagemAutocarroQuarta") = "int "
            campos("FK_AutocarroEscolarQuinta") = "int "
            campos("FK_ParagemAutocarroQuinta") = "int "
            campos("FK_AutocarroEscolarSexta") = "int "
            campos("FK_ParagemAutocarroSexta") = "int "
            campos("HorarioManha") = "varchar(50) null "
            campos("HorarioTarde_1") = "varchar(50) null "
            campos("HorarioTarde_2") = "varchar(50) null "
            campos("Paragem") = "varchar(250) null "
            campos("Localidade") = "varchar(250) null "

            CriaTabela("M_MatriculaTransporte", campos)

        End Sub


    End Class

End Namespace
