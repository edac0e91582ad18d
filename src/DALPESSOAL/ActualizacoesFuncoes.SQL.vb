' Maintenance routines that each run one-off data fixes against the Pessoal connection. Most
' either send a fixed SQL batch through ExecuteSQL, or read first with SQL.Q and then write with
' SQL.X only when a guard allows it. The guarded routines (CriaFeriado, CorrigeFeriado,
' CriaNovaClassificacaoFalta, CriaNovoRegistoBP_Bancos) can be run again without adding
' duplicates, because each looks for the target row before inserting or updating. The unguarded
' ones overwrite or insert every time they run. The two FicheiroBancoValores copies take whatever
' Pessoal holds at that moment, so any earlier fix to Pessoal.IBAN or SWIFT_BIC must run first.
Imports LorroTix.SubSonicHelper
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data
Namespace LorroTix.DALPESSOAL
    Partial Public Class ActualizacoesFuncoes

#Region "Atualizações"

        ''' <summary>Coloca o código do SWIFT em funçaõ do NIB na Tabela indicada</summary>
        ''' <param name="Tabela">Tabela onde se encontra o valor do NIB e onde SWIFT tambem existe</param>
        ''' <param name="CampoNIB">Códio da da tabela onde se encontra o valor do NIB e onde SWIFT tambem existe</param>
        Public Shared Sub ColocaSWIFT(Tabela As String, CampoNIB As String)
            Dim SQL As String = ""
            ' Runs before any SQL is built, so whatever it does with the table and column names
            ' happens before the update is sent.
            ValidaTabelaCampoNIB(Tabela, CampoNIB)

            ' Each UPDATE matches on the first four characters of the NIB column, and no prefix
            ' appears in two statements, so the order of the batch does not change the result.
            ' Rows whose prefix matches none of the listed values keep their current SWIFT_BIC.
            ' Two separate statements assign BCOMPTPL, one for 0033 or 0078 and one for 0023.
            SQL = "UPDATE " & Tabela & " SET SWIFT_BIC = 'CGDIPTPL' WHERE  LEFT(" & CampoNIB & ", 4) = '0035'; " '--Caixa Geral de Depósitos S.A.   
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'BESCPTPL' WHERE  LEFT(" & CampoNIB & ", 4) = '0007'; " '--Banco Espirito Santo S.A.        
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'TOTAPTPL' WHERE  (LEFT(" & CampoNIB & ", 4) = '0030') OR (LEFT(" & CampoNIB & ", 4) = '0018'); " '--Santander Totta S.A.                 
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'BCOMPTPL' WHERE  (LEFT(" & CampoNIB & ", 4) = '0033') OR (LEFT(" & CampoNIB & ", 4) = '0078'); "
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'BBPIPTPL' WHERE  (LEFT(" & CampoNIB & ", 4) = '0027') OR (LEFT(" & CampoNIB & ", 4) = '0010'); " '--Banco BPI S.A.
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'BNIFPTPL' WHERE  (LEFT(" & CampoNIB & ", 4) = '0038') OR (LEFT(" & CampoNIB & ", 4) = '0063'); "
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'CCCMPTPL' WHERE  (LEFT(" & CampoNIB & ", 4) = '0045') OR (LEFT(" & CampoNIB & ", 4) = '0098') OR (LEFT(" & CampoNIB & ", 4) = '0097'); " '--Caixa de Credito Agricola             
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'BARCPTPL' WHERE  LEFT(" & CampoNIB & ", 4) = '0032'; " '--Barclays Bank PLC sucursal Portugal      
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'BBVAPTPL' WHERE  LEFT(" & CampoNIB & ", 4) = '0019'; " '--Banco Bilbao Vizcaya Argentaria        
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'BCOMPTPL' WHERE  LEFT(" & CampoNIB & ", 4) = '0023'; " '--Banco Comercial Portugues S.A                   
            SQL &= "UPDATE " & Tabela & " SET SWIFT_BIC = 'MPIOPTPL' WHERE  LEFT(" & CampoNIB & ", 4) = '0036' "

            ' The whole semicolon-separated batch goes out in a single ExecuteSQL call, so every
            ' statement targets the same Tabela.
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)

        End Sub


        ''' <summary>Coloca as horas de ciclo</summary>
        Public Shared Sub ColocaHorarioDoCiclo()
            ' Runs in two passes, setting 25 and then 22, and each pass uses a join to filter
            ' Pessoal by its category. The two CodME lists share no value, so no row is touched by
            ' both passes. Categories with Docente equal to 0, or with a CodME in neither list,
            ' keep their current HorarioDoCiclo.
            Dim SQL As String = ""
            '----------------------------------------------------------------------------------------- 25H
            SQL = "UPDATE Pessoal SET HorarioDoCiclo = 25 "
            SQL &= "FROM Pessoal INNER JOIN CategoriaProfissional ON ID_Categoria =  PK_CategoriaProfissional "
            SQL &= "WHERE (CategoriaProfissional.CodME IN (6, 5, 1, 2, 3, 4, 12, 11, 7, 8, 9, 10, 100, 101, 103, 104, 106, 107, 31, 32, 33, 34)) AND (CategoriaProfissional.Docente <> 0) "
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)


            '----------------------------------------------------------------------------------------- 22H
            SQL = "UPDATE Pessoal SET HorarioDoCiclo = 22 "
            SQL &= "FROM Pessoal INNER JOIN CategoriaProfissional ON ID_Categoria =  PK_CategoriaProfissional "
            SQL &= "WHERE (CategoriaProfissional.CodME IN (13, 14, 15, 16, 18, 17, 19, 20, 21, 22, 23, 24, 102, 105, 108, 143, 144, 145, 146, 147, 148, 149, 150, 151, 152, 35, 36, 37, 38)) AND (CategoriaProfissional.Docente <> 0) "
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)

        End Sub

        ''' <summary>
        ''' There is no WHERE on the current value, so every row with Docente = 'N' is set to '1' on
        ''' each run, including rows already changed by hand.
        ''' </summary>
        Public Shared Sub ColocaVinculoEntidade()
            Dim SQL As String = ""
            'Todos os docentes estão como '0' no estado VinculoEntidadeME 
            'Alterar para '1' ( Dentro do Quadro da Entidade Empregadora com vinculo a termo resolutivo certo ) quando Docente igual a 'N'

            SQL = "UPDATE Pessoal SET VinculoEntidadeME = '1' WHERE Docente = 'N' "

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)

        End Sub

        ''' <summary>Coloca Os dados do IBAN no ficheiro de bancos</summary>
        Public Shared Sub UpdateIBANFicheiroBanco()
            Dim SQL As String = ""

            ' Because of the INNER JOIN, only FicheiroBancoValores rows with a matching Pessoal
            ' are overwritten, and the others keep their IBAN. Every run takes the value Pessoal
            ' holds at that moment.
            SQL = "UPDATE FicheiroBancoValores SET FicheiroBancoValores.IBAN = Pessoal.IBAN "
            SQL &= "FROM FicheiroBancoValores INNER JOIN Pessoal ON FicheiroBancoValores.FK_Pessoal = Pessoal.PK_Pessoal"
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)

        End Sub

        ''' <summary>Coloca Os dados do BICSWIFT no ficheiro de bancos</summary>
        Public Shared Sub UpdateBICSWIFTFicheiroBanco()
            Dim SQL As String = ""

            ' Same join as the IBAN copy. If ColocaSWIFT has already run on Pessoal, the codes it
            ' set are the ones copied here.
            SQL = "UPDATE FicheiroBancoValores SET FicheiroBancoValores.BICSWIFT = Pessoal.SWIFT_BIC "
            SQL &= "FROM FicheiroBancoValores INNER JOIN Pessoal ON FicheiroBancoValores.FK_Pessoal = Pessoal.PK_Pessoal"
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)

        End Sub

        Public Shared Sub ColocaValorFF111GuiasVencimentos()
            ' Has no WHERE clause, so every row's FF111Valor is replaced by its Valor.
            Dim SQL As String = "UPDATE GuiasVencimentos SET FF111Valor = Valor "
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)
        End Sub

        Public Shared Sub ColocaValorFFDocentesGuiasVencimentos(Fonte As String)
            ' Fonte is spliced into both column names. For example, Fonte "111" gives SET
            ' FF111Valor_D = FF111Valor. Both columns must exist for that value, and every row is
            ' updated.
            Dim SQL As String = "UPDATE GuiasVencimentos SET FF" & Fonte & "Valor_D = FF" & Fonte & "Valor "
            ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)
        End Sub

        Public Shared Sub CriaRegistosClassificacaoFalta()
            Dim SQL As String = ""

            ' Inserts the four rows (Tipo 1, 2, 4, 5) with no existence check, so each call adds
            ' another set. CriaNovaClassificacaoFalta is the variant that checks first.
            SQL = "INSERT INTO D_ClassificacaoFalta (Tipo, Abreviatura, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (1, 'JSPR', 'Justificada S/ Perda de Retribuição', GETDATE(), 'Atualização 2013.035', GETDATE(), 'Atualização 2013.035'); "
            SQL &= "INSERT INTO D_ClassificacaoFalta (Tipo, Abreviatura, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (2, 'JCPR', 'Justificada C/ Perda de Retribuição', GETDATE(), 'Atualização 2013.035', GETDATE(), 'Atualização 2013.035'); "
            SQL &= "INSERT INTO D_ClassificacaoFalta (Tipo, Abreviatura, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (4, 'INJ', 'Injustificada', GETDATE(), 'Atualização 2013.035', GETDATE(), 'Atualização 2013.035'); "
            SQL &= "INSERT INTO D_ClassificacaoFalta (Tipo, Abreviatura, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) VALUES (5, 'JSC', 'Justificada ao Serviço do Colégio', GETDATE(), 'Atualização 2013.035', GETDATE(), 'Atualização 2013.035'); "

            ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)
        End Sub

        Public Shared Sub ApagaFeriados(AnoInicio As Integer, dia As Integer, Mes As Integer)
            Dim SQL As String = ""
            Dim DTRow As DataRow
            Dim DataDoFeriado As Date
            Dim DataSet As DataSet

            ' Only the year limit is applied in SQL. Day and month are matched in code, and each
            ' matching row gets its own DELETE.
            SQL = "SELECT PK_TabFeriado, DataFeriado FROM TabFeriados WHERE (AnoCivil >= " & AnoInicio & ") "
            DataSet = GetDataSet(ConnString.SubsonicProviderHelpers.Pessoal, SQL)

            For Each DTRow In DataSet.Tables(0).Rows

                ' A row whose date can't be read falls back to 1 Jan 1900, so it is deleted only
                ' when dia = 1 and Mes = 1.
                DataDoFeriado = DataRows.Try(DTRow, "DataFeriado", New DateTime(1900, 1, 1)).Date

                ' For example, AnoInicio 2013, dia 15, Mes 8 deletes the 15 August row of every
                ' civil year from 2013 on and leaves every other date alone.
                If DataDoFeriado.Day = dia And DataDoFeriado.Month = Mes Then
                    SQL = "DELETE FROM TabFeriados WHERE (PK_TabFeriado = " & DataRows.Try(DTRow, "PK_TabFeriado", 0) & ")"
                    ExecuteSQL(ConnString.SubsonicProviderHelpers.Pessoal, SQL)
                End If
            Next
        End Sub

        Public Shared Sub CriaFeriado(Ano As Integer, dia As Date, Descricao As String, AnulaSab As Integer, AnulDom As Integer, _
                                      FeriadoNacional As Integer, FeriadoMunicipal As Integer, FeriadoFixo As Integer, _
                                      LogVersao As String)
            Dim SQL As String = ""
            Dim DTResultado As DataTable

            ' The check uses year and date only, not Descricao. A different holiday already stored
            ' on the same date therefore stops the insert too.
            SQL = "SELECT PK_TabFeriado FROM TabFeriados WHERE (AnoCivil = " & Ano & ") AND (DataFeriado = '" & dia.ToSqlDate & "') GROUP BY PK_TabFeriado"
            DTResultado = InovarMais.Core.SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.EmptyParam)

            ' Returning early here is what makes repeat calls add no duplicate.
            If DTResultado.Rows.Count > 0 Then Exit Sub

            SQL = "INSERT INTO TabFeriados (DataFeriado, Descricao, AnulaSab, AnulaDom, AnoCivil, FeriadoNacional, FeriadoMunicipal, FeriadoFixo, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' The integer flags and the year are concatenated in, while Descricao and LogVersao go
            ' in as parameters. LogVersao fills both CreatedBy and ModifiedBy.
            SQL &= "VALUES ('" & dia.ToSqlDate & "', @Descricao, " & AnulaSab & ", " & AnulDom & ", " & Ano & ", " & FeriadoNacional & ", " & FeriadoMunicipal & ", " & FeriadoFixo & ", GETDATE() , @LogVersao, GETDATE() , @LogVersao) "

            InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.Parameter("Descricao", Descricao), InovarMais.Core.SQL.Parameter("LogVersao", LogVersao))
        End Sub

        Public Shared Sub CorrigeFeriado(DiaErrado As Date, DiaCorreto As Date, Descricao As String, LogVersao As String)
            Dim SQL As String = ""
            Dim DTResultado As DataTable

            'Verificar se daddo errado existe... Se não existir sai!
            SQL = "SELECT PK_TabFeriado FROM TabFeriados WHERE (Descricao = @Descricao) AND (DataFeriado = '" & DiaErrado.ToSqlDate & "') GROUP BY PK_TabFeriado"
            ' The first guard exits when no row with this description sits on DiaErrado, so there
            ' is nothing to move.
            DTResultado = InovarMais.Core.SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.Parameter("Descricao", Descricao))

            If DTResultado.Rows.Count = 0 Then Exit Sub

            '---------Se o dado correto já existir sai para evitar duplicações sem necessidade
            SQL = "SELECT PK_TabFeriado FROM TabFeriados WHERE (Descricao = @Descricao) AND (DataFeriado = '" & DiaCorreto.ToSqlDate & "') GROUP BY PK_TabFeriado"
            DTResultado = InovarMais.Core.SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.Parameter("Descricao", Descricao))

            ' The second guard exits when DiaCorreto already holds this holiday. Without it the
            ' update would leave two rows with the same date and description.
            If DTResultado.Rows.Count > 0 Then Exit Sub

            ' Every row matching the description and the wrong date moves to DiaCorreto, and only
            ' ModifiedOn and ModifiedBy are stamped. The Created columns stay as they were.
            SQL = "UPDATE TabFeriados SET DataFeriado = '" & DiaCorreto.ToSqlDate & "', ModifiedOn = GETDATE(), ModifiedBy = @LogVersao " & _
                  "WHERE (Descricao = @Descricao) AND (DataFeriado = '" & DiaErrado.ToSqlDate & "') "

            InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.Parameter("LogVersao", LogVersao), InovarMais.Core.SQL.Parameter("Descricao", Descricao))

        End Sub

        Public Shared Sub CriaNovaClassificacaoFalta(Tipo As Integer, Abreviatura As String, Descricao As String, Atualizacao As String)

            Dim SQL As String = ""
            Dim DTResultado As DataTable

            ' Duplicates are judged on Tipo plus Abreviatura only. A call that differs only in
            ' Descricao inserts nothing and leaves the stored text unchanged.
            SQL = "SELECT PK_ClassificacaoFalta FROM D_ClassificacaoFalta WHERE (Tipo = " & Tipo & ") AND (Abreviatura = @Abreviatura) GROUP BY PK_ClassificacaoFalta"
            DTResultado = InovarMais.Core.SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.Parameter("Abreviatura", Abreviatura))

            ' Atualizacao is written to both CreatedBy and ModifiedBy of the new row.
            If DTResultado.Rows.Count = 0 Then
                SQL = "INSERT INTO D_ClassificacaoFalta (Tipo, Abreviatura, Descricao, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
                SQL &= "VALUES (" & Tipo & ", @Abreviatura, @Descricao, GETDATE(), @Atualizacao, GETDATE(), @Atualizacao)"
                InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.Parameter("Abreviatura", Abreviatura), InovarMais.Core.SQL.Parameter("Descricao", Descricao), InovarMais.Core.SQL.Parameter("Atualizacao", Atualizacao))
            End If

        End Sub

        Public Shared Sub CriaNovoRegistoBP_Bancos(Codigo As String, Designacao As String)

            Dim SQL As String = ""
            Dim DTResultado As DataTable

            ' The key is the Codigo and Designacao pair, so the same Codigo with a different
            ' Designacao is inserted as a separate row.
            SQL = "SELECT PK_BPBanco FROM BP_Bancos WHERE (Codigo = @Codigo) AND (Designacao = @Designacao) GROUP BY PK_BPBanco"
            DTResultado = InovarMais.Core.SQL.Q(ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.Parameter("Codigo", Codigo), InovarMais.Core.SQL.Parameter("Designacao", Designacao))

            If DTResultado.Rows.Count = 0 Then
                SQL = "INSERT INTO BP_Bancos (NPC, Codigo, Designacao) "
                ' NPC is always stored as an empty string. Only Codigo and Designacao come from
                ' the caller.
                SQL &= "VALUES ('', @Codigo, @Designacao)"
                InovarMais.Core.SQL.X(ConnString.SubsonicProviderHelpers.Pessoal, SQL, InovarMais.Core.SQL.Parameter("Codigo", Codigo), InovarMais.Core.SQL.Parameter("Designacao", Designacao))
            End If

        End Sub

#End Region

    End Class
End Namespace
