' Adds a column to a table in the Pessoal database only when it is absent, then fills that column
' on rows that already exist. CriaCampo asks VerificaExisteCampoTabela whether the column exists,
' issues ALTER TABLE ... ADD with the caller's type text, and then branches first on the table
' name and then on the column name. Each branch does one of four things: sets a constant, copies
' another column from the same row or from a joined table, calls a helper in ActualizacoesFuncoes
' or ActualizacoesMISI, or renames older columns through AlteraNomeCampo. Several branches read
' columns that other calls create, so the order in which the caller makes its CriaCampo calls
' matters. Exceptions are logged through EscreveLogErro and are not rethrown.
Imports InovarMais.Core

Imports SubSonic


Imports InovarMais



Imports InovarMais.Avaliacoes

Namespace LorroTix.DALPESSOAL

Partial Class ActualizacoesService


#Region "Criar campos"

    ''' <summary>
    ''' Tamanho is pasted verbatim after the column name, so it carries the type and any size or
    ''' nullability text. For example, CriaCampo("IsentoIRS", "Pessoal", "INT") builds "ALTER TABLE
    ''' Pessoal ADD IsentoIRS  INT ". Everything after the ADD is gated on the column being absent,
    ''' so the backfill for a column runs only on the call that actually creates it. A second call
    ''' with the same names does nothing at all.
    ''' </summary>
    Private Sub CriaCampo(ByVal Campo As String, ByVal Tabela As String, ByVal Tamanho As String)
        Try
            ' This existence check is the only guard. When it reports the column as present,
            ' neither the ALTER nor any branch below runs. A column that was added some other way
            ' therefore never receives its initial values from this routine.
            If VerificaExisteCampoTabela(Tabela, Campo) = False Then
                ' verifica se o campo existe 
                Dim StrSql As String = "ALTER TABLE " & Tabela & " ADD " & Campo & "  " & Tamanho & " "
                ' The ADD has to come before the branches below because their UPDATE statements
                ' name the new column. If this statement raises an exception, control jumps to the
                ' Catch and no backfill is attempted for the column.
                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, StrSql)

                ' The outer Select picks the table and the inner one picks the column. A
                ' table/column pair with no matching Case, which includes each empty Case Else
                ' here, gets only the ALTER and no initial values.
                Select Case Tabela
                    Case "Pessoal"
                        Select Case Campo
                            ' These Pessoal columns get 0 on all existing rows, because the UPDATE
                            ' has no WHERE clause. IsentoIRS is in this list, and the
                            ' TipoRendimentoIRS branch below reads it later.
                            Case "RemuneracaoTransitoria", "FK_CategoriaCGA", "FK_CategoriaSS", "FK_TabelaUtilizadores", "FK_UtilizadorBloqueio", "EntidadePatronalCGA", "EntidadePatronalSS", "RemunTransitoriaIndice", "RemunTransitoriaIntervalo", "FK_MotivoCessacaoFuncao", "IsentoIRS", "EscolaExerceAgrupamento"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            ' No blanket UPDATE runs for this column. ColocaValoresCessacaoFuncoes
                            ' is the only step after the ADD, so any row that helper does not set
                            ' keeps whatever the ADD gave it.
                            Case "DataCessacaoFuncao"
                                ' colocar os que ja estao cassados com data cassacao da falta para a funcao em causa...
                                ActualizacoesFuncoes.ColocaValoresCessacaoFuncoes()


                            ' These two Pessoal columns are text columns, so existing rows are
                            ' seeded with an empty string rather than 0.
                            Case "NumeroSSDescontaCGA", "NumeroMecanografico"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            ' The code is filled in two passes. Each row is first blanked, and
                            ' then the second UPDATE overwrites the code only where IsentoIRS is
                            ' non-zero. A row with IsentoIRS = 1 ends as 'A15', and a row with
                            ' IsentoIRS = 0 stays ''.
                            Case "TipoRendimentoIRS"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' This WHERE clause reads IsentoIRS, so that column must be
                                ' created before TipoRendimentoIRS. If it is missing, this
                                ' statement cannot run and only the blanking pass takes effect.
                                SqlAux = "UPDATE " & Tabela & " SET " & Campo & " = 'A15' WHERE IsentoIRS <> 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "PessoalDescontos"
                        Select Case Campo

                            ' ValorPercentagem starts at 0 here. When Arredondamento is later
                            ' created in Descontos, that branch overwrites ValorPercentagem on
                            ' joined rows with Descontos.ValorDescontar.
                            Case "ValorPercentagem"
                                ' interessa colocar a zero por causa dos arredondamentos 0.5
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            ' The column is blanked first so that rows without a matching
                            ' Descontos record end with '' rather than whatever the ADD left. The
                            ' join that follows then copies each row's discount type.
                            Case "TipoValorPercent"
                                ' interessa colocar a '' porque antes era campo numerico
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' UPDATE ... FROM with an INNER JOIN touches only PessoalDescontos
                                ' rows whose FK_Desconto matches a PK_Desconto. The statement
                                ' reads Descontos.DescontaValorPercent, so that column, which the
                                ' Descontos branch creates, must exist before this call.
                                SqlAux = "UPDATE PessoalDescontos SET PessoalDescontos.TipoValorPercent = Descontos.DescontaValorPercent "
                                SqlAux += "FROM PessoalDescontos INNER JOIN Descontos ON PessoalDescontos.FK_Desconto = Descontos.PK_Desconto "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)
                            Case Else

                        End Select

                    Case "ComunicacaoFaltas"
                        Select Case Campo

                            ' Both absence-notice flags start at 0 on existing rows of
                            ' ComunicacaoFaltas.
                            Case "SegFaltaDia", "FaltaMarcadaSecretaria"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)


                            ' Each existing notice is put in a group of its own by copying its
                            ' primary key. A row with PK_ComunicacaoFaltas 17 gets
                            ' GrupoComunicacao 17, so no two old rows share a group.
                            Case "GrupoComunicacao"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = PK_ComunicacaoFaltas "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            ' The authorisation notes column starts as an empty string on existing
                            ' notices.
                            Case "ObservacoesAutorizacao"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosAnosCivis"
                        Select Case Campo

                            ' AnoLectivo is blanked and then rebuilt row by row from the integer
                            ' year column. For example, Ano 2015 produces the text "2015/2016".
                            Case "AnoLectivo"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' The text is assembled in VB rather than in SQL, so each row
                                ' needs its own UPDATE keyed by PK_VencimentosAnosCivis.
                                ' Reassigning SqlAux inside the loop does not disturb the
                                ' iteration, because the For Each expression is evaluated once
                                ' before the first pass.
                                SqlAux = "SELECT * FROM VencimentosAnosCivis"
                                For Each dr As DataRow In SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux, SQL.EmptyParam).Rows
                                    ' CStr and CInt raise an exception on a DBNull Ano. That ends
                                    ' the loop and lands in the Catch, so rows already handled
                                    ' keep their new text and the remaining rows stay ''.
                                    Dim AnoLect As String = CStr(dr("Ano")) & "/" & CStr(CInt(dr("Ano")) + 1)
                                    ' Unlike the rest of the routine, these values go in as the
                                    ' named parameters @AnoLect and @PK instead of being
                                    ' concatenated into the SQL text.
                                    SqlAux = "UPDATE VencimentosAnosCivis SET AnoLectivo = @AnoLect WHERE (PK_VencimentosAnosCivis = @PK)"
                                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux, SQL.Parameter(Of String)("AnoLect", AnoLect), SQL.Parameter(Of Integer)("PK", CInt(dr("PK_VencimentosAnosCivis"))))
                                Next

                            ' AnoLectivoActivo starts at 0 on existing rows.
                            Case "AnoLectivoActivo"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "FaltasFuncionarios"
                        Select Case Campo

                            Case "MotivoFalta"
                                ' sybenia atencao (em caso de nada aparecer tem de se aumentar o tamanho do campo)
                                '  criar o campode motivoFalta no sitio de faltas funcionarios

                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            ' Both foreign keys start at 0 on existing absence records, which
                            ' means no link to a notice or to a salary record.
                            Case "FK_ComunicacaoFalta", "FK_Vencimento"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "GrupoRegistoFalta"
                                ' ir para as faltas funcionarios e colocar o PK_RegistoFalta
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = PK_FaltaFuncionario "
                                ' As with GrupoComunicacao, each existing absence becomes its own
                                ' group. The group value is taken from the row's own
                                ' PK_FaltaFuncionario.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            ' No blanket value is set for this column. Only FaltasFuncionarios
                            ' rows with ID_Falta = 49 are touched: they get 0 when the linked
                            ' Pessoal row has DOCENTE = 'N' and 1 when it has 'S'. Rows with
                            ' another ID_Falta, rows whose DOCENTE is neither letter, and rows
                            ' with no matching Pessoal record keep whatever the ADD left.
                            Case "FaltaComponenteLetiva"
                                Dim SqlAux As String = "UPDATE FaltasFuncionarios SET FaltaComponenteLetiva = 0 "
                                SqlAux += "FROM FaltasFuncionarios INNER JOIN Pessoal ON FaltasFuncionarios.ID_Funcionario = Pessoal.PK_Pessoal "
                                SqlAux += "WHERE (Pessoal.DOCENTE = 'N') AND (FaltasFuncionarios.ID_Falta = 49) "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' The two WHERE clauses are disjoint on DOCENTE, so running the
                                ' statements in the other order gives the same result.
                                SqlAux = "UPDATE FaltasFuncionarios SET FaltaComponenteLetiva = 1 "
                                SqlAux += "FROM FaltasFuncionarios INNER JOIN Pessoal ON FaltasFuncionarios.ID_Funcionario = Pessoal.PK_Pessoal "
                                SqlAux += "WHERE (Pessoal.DOCENTE = 'S') AND (FaltasFuncionarios.ID_Falta = 49) "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "GestaoDocumental_DocumentosPrivados"
                        Select Case Campo

                            Case "Tipo"
                                ' Existing private documents are all marked with Tipo 1.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 1"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "PessoalTempoServico"
                        Select Case Campo

                            ' These service-time columns start at 0 on existing rows. Horario is
                            ' in this list, and it is also the column that the
                            ' HorarioFonteFinanc242 branch renames.
                            Case "TempoDecorrido", "TempoDescontar", "FK_Vinculo", "FK_Grupo", "FK_Avaliacao", "FeriasConcedidas", "FeriasAcumuladas", "FeriasGozadas", "FeriasFaltas", "Horario", "HorarioCompleto"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "EstaEscola"
                                ' EstaEscola is the one column in this table seeded with 1 instead
                                ' of 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 1"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "HorarioFonteFinanc242"
                                ' para mudar o conteudo do campo...
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' The rename runs only after the new column has been added and
                                ' zeroed. Because it is tied to the creation of
                                ' HorarioFonteFinanc242, it is attempted only on the call that
                                ' adds that column.
                                AlteraNomeCampo("PessoalTempoServico", "Horario", "HorarioFonteFinanc111")

                            Case "HorarioFonteFinanc123"
                                ' para mudar o conteudo do campo...
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ' HorarioFonteFinanc123 only receives its zero; no rename happens
                                ' here.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "ME_Acessos"
                        Select Case Campo

                            Case "Abreviatura"
                                ' Abreviatura is blanked before CriaAbreviaturaVinculos runs, so
                                ' any row that helper leaves alone ends with '' rather than the
                                ' ADD's value.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = ''"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ActualizacoesFuncoes.CriaAbreviaturaVinculos()

                            Case "VinculoContinente"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = ''"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' VinculoContinente is blanked first and then
                                ' AlteraVinculosContinente runs. Only after that helper is Vinculo
                                ' renamed.
                                ActualizacoesFuncoes.AlteraVinculosContinente()

                                ' Because the rename comes after AlteraVinculosContinente, the old
                                ' column still carries the name Vinculo while that helper runs.
                                AlteraNomeCampo("ME_Acessos", "Vinculo", "VinculoIlhas")


                            Case Else

                        End Select

                    Case "Escaloes"
                        Select Case Campo

                            Case "PosicaoRemuneratoria"
                                ' Each row copies its own Escalao, so a row with Escalao 3 starts
                                ' with PosicaoRemuneratoria 3.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = Escalao"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "PessoalDescendentes"
                        Select Case Campo

                            Case "AbonoFamilia"
                                ' Existing dependants get AbonoFamilia 1 on its creation, and
                                ' Deficiente gets 0 in the branch below.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 1"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "Deficiente"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "FaltasDescontaTempoServico"
                        Select Case Campo

                            Case "Conc30Mais", "ConcTotal"
                                ' Both totals start at 0 on existing rows of
                                ' FaltasDescontaTempoServico.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "TabelaAvaliacaoDesempenho"
                        Select Case Campo

                            Case "Ordem"
                                ' Ten UPDATE statements are joined with semicolons and passed in
                                ' one ExecuteSQL call. They map each Nota text to a rank from 1
                                ' for 'Inadequado' up to 10 for 'Excelente', so a row with Nota
                                ' 'Bom' gets 8. A row whose Nota matches none of the ten WHERE
                                ' clauses keeps whatever the ADD left.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 1 WHERE (Nota = 'Inadequado');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 2 WHERE (Nota = 'Não Satisfaz');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 3 WHERE (Nota = 'Insuficiente');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 4 WHERE (Nota = 'Satisfaz');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 5 WHERE (Nota = 'Adequado');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 6 WHERE (Nota = 'Regular');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 7 WHERE (Nota = 'Relevante');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 8 WHERE (Nota = 'Bom');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 9 WHERE (Nota = 'Muito Bom');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 10 WHERE (Nota = 'Excelente')"

                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "Descontos"
                        Select Case Campo

                            Case "DescontaValorPercent"
                                ' VEJO O TIPO DE VALOR
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 'V'"
                                ' The first pass sets 'V' on every discount. The batch that
                                ' follows then overrides it with 'P' on selected rows.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)
                                ' CORRIGIR
                                SqlAux = "UPDATE " & Tabela & " SET " & Campo & " = 'P' WHERE (TipoDesconto IN (3, 33, 4, 5, 12, 55)); "
                                ' Two groups of rows are switched to 'P': those with TipoDesconto
                                ' in the listed set, and TipoDesconto 2 rows whose Desconto is one
                                ' of the listed codes. A row with TipoDesconto 2 and Desconto
                                ' 'SPN' ends as 'P', while a TipoDesconto 2 row with any other
                                ' code stays 'V'.
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 'P' WHERE (TipoDesconto = 2) AND (Desconto IN ('STFP', 'SPN', 'SPZN', 'SPRC', 'SPZC', 'ASPL', 'SPGL'))"
                                ' PessoalDescontos.TipoValorPercent copies these letters through
                                ' its own branch, so this column has to be created before that
                                ' one.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "ValorDescontar"
                                ' para os descontos com valor
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ' Every discount first gets 0. The pair-specific values below are
                                ' written only after this call, so they are not overwritten by it.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)
                                ' SS
                                SqlAux = "UPDATE " & Tabela & " SET " & Campo & " = 1 WHERE (TipoDesconto = 2) AND (Desconto = 'SPN');"
                                ' Each statement targets one TipoDesconto/Desconto pair and sets a
                                ' fixed value. For example, TipoDesconto 2 with 'SPGL' gets 0.8,
                                ' TipoDesconto 4 with 'CGA' gets 10, and TipoDesconto 12 with 'SS'
                                ' gets 11. A pair listed in none of the statements keeps the 0
                                ' from the first pass.
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 0.6 WHERE (TipoDesconto = 2) AND (Desconto = 'ASPL');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 0.8 WHERE (TipoDesconto = 2) AND (Desconto = 'SPGL');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 0.8 WHERE (TipoDesconto = 2) AND (Desconto = 'SPZN');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 1 WHERE (TipoDesconto = 2) AND (Desconto = 'SPRC');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 1 WHERE (TipoDesconto = 2) AND (Desconto = 'STFP');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 0.8 WHERE (TipoDesconto = 2) AND (Desconto = 'SPZC');"
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 0.8 WHERE (TipoDesconto = 2) AND (Desconto = 'SINDEP');"
                                ' SS
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 11 WHERE (TipoDesconto = 12) AND (Desconto = 'SS');"
                                ' CGA
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 10 WHERE (TipoDesconto = 4) AND (Desconto = 'CGA');"
                                ' ADSE
                                SqlAux += "UPDATE " & Tabela & " SET " & Campo & " = 1 WHERE (TipoDesconto IN (3, 33)) AND (Desconto IN ('ADSE', 'ADSE(F)'))"

                                ' All eleven pair-specific statements are passed together in this
                                ' single ExecuteSQL call.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "Arredondamento"
                                ' INTEIROS (1) decimais (2) e meio decimal (3)
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 2"
                                ' Every discount starts at 2, and TipoDesconto 5 rows are then set
                                ' to 0. Running these two statements in the opposite order would
                                ' overwrite that 0 with 2.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                SqlAux = "UPDATE " & Tabela & " SET " & Campo & " = 0 WHERE (TipoDesconto = 5)"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' Creating Arredondamento also rewrites PessoalDescontos. On each
                                ' row whose FK_Desconto matches a Descontos row, ValorPercentagem
                                ' is replaced by that discount's ValorDescontar. Both
                                ' ValorDescontar and PessoalDescontos.ValorPercentagem must
                                ' therefore exist before this call, and any values already held in
                                ' ValorPercentagem on joined rows are overwritten.
                                SqlAux = "UPDATE PessoalDescontos SET ValorPercentagem = Descontos.ValorDescontar "
                                SqlAux += "FROM PessoalDescontos INNER JOIN Descontos ON PessoalDescontos.FK_Desconto = Descontos.PK_Desconto "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select


                    Case "TabelaDadosGeraisVencimentos"
                        Select Case Campo

                            Case "ValorAbonoFalhasIsencaoIRS"
                                ' This general salary-data column starts at 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "Vencimentos"
                        Select Case Campo

                            Case "ValorAbonosParaRetroactivo", "TaxaIRSParaRetroactivo", "TaxaIRSVencimento", "TaxaReducaoSalarial", "TaxaEntidadeSS", "TaxaEntidadeCGA"
                                ' All six salary columns start at 0. The branch is shared, so the
                                ' If below lets only TaxaEntidadeCGA trigger the copy from
                                ' Pessoal.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                If Campo = "TaxaEntidadeCGA" Then
                                    ' This join sets both TaxaEntidadeSS and TaxaEntidadeCGA from
                                    ' the employee's EntidadePatronalSS and EntidadePatronalCGA.
                                    ' TaxaEntidadeSS and both Pessoal columns must therefore
                                    ' already exist. Salary rows whose FK_Pessoal matches no
                                    ' Pessoal row keep 0.
                                    SqlAux = "UPDATE Vencimentos SET Vencimentos.TaxaEntidadeSS = Pessoal.EntidadePatronalSS, Vencimentos.TaxaEntidadeCGA = Pessoal.EntidadePatronalCGA "
                                    SqlAux += "FROM Vencimentos INNER JOIN Pessoal ON Vencimentos.FK_Pessoal = Pessoal.PK_Pessoal "
                                    ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)
                                End If

                            Case "FonteFinanciamento"
                                ' porque ainda nao existe ... 111
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 111"
                                ' The same 111 is seeded into
                                ' VencimentosApagados.FonteFinanciamento below, so both tables
                                ' start with matching values.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosBase"
                        Select Case Campo

                            Case "TotalDescFaltasAlteracoes", "ValorProcessarAlteracoes", "AlteracoesObrigatoriasR", "AlteracoesFacultativasR", "RemuneracaoOutrasEscolas"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ' These five base-salary columns start at 0 on existing records.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "NumDiasTrabalho"
                                ' Existing base records start with NumDiasTrabalho 30 rather than
                                ' 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 30"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosBaseTipoFaltas"
                        Select Case Campo

                            Case "ValorAlteracoes"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosApagados"
                        Select Case Campo

                            Case "DataCriacaoVencimento"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " =  CreatedOn "
                                ' The deleted-salary columns are filled from the same row's
                                ' CreatedOn and CreatedBy, so each record keeps its creation
                                ' details in the new columns.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "CreatedByCriacaoVencimento"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " =  CreatedBy "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "FonteFinanciamento"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " =  111 "
                                ' FonteFinanciamento on deleted salaries gets the same 111 that
                                ' the Vencimentos branch uses.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "FaltasDescontaVencimento"
                        Select Case Campo

                            Case "RC_Doenca", "RC_Parentalidade", "RC_ParentalidadeTipoTaxa", "RSS_Doenca", "RSS_Parentalidade", "RSS_ParentalidadeTipoTaxa"
                                ' All six rate columns for doença and parentalidade start at 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " =  0 "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select


                    Case "VencimentosAbonos"
                        Select Case Campo

                            Case "ValorAntesReducaoSalarial"
                                ' The pre-reduction value starts at 0 on existing allowance rows.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosSubFeriasNatal"
                        Select Case Campo

                            Case "AlteracoesObrigFAnosAnteriores", "AlteracoesFacultFAnosAnteriores", "AlteracoesObrigNAnosAnteriores", "AlteracoesFacultNAnosAnteriores", "OutrosRendimentosFerias", "OutrosRendimentosNatal", "NumDiasTrabalhoNatal"
                                ' These columns start at 0, including NumDiasTrabalhoNatal. Unlike
                                ' NumDiasTrabalho in VencimentosBase, it is not seeded with 30.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "VencimentoBaseFerias"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' VencimentoBaseFerias starts at 0. It is then replaced by the
                                ' linked salary's VencimentoBase only on rows with TotalF <> 0
                                ' that have a matching Vencimentos record, so a row with TotalF 0
                                ' stays 0.
                                SqlAux = "UPDATE VencimentosSubFeriasNatal "
                                SqlAux += "SET VencimentosSubFeriasNatal.VencimentoBaseFerias = Vencimentos.VencimentoBase "
                                SqlAux += "FROM VencimentosSubFeriasNatal INNER JOIN Vencimentos ON VencimentosSubFeriasNatal.FK_Vencimento = Vencimentos.PK_Vencimento "
                                SqlAux += "WHERE (VencimentosSubFeriasNatal.TotalF <> 0)"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "VencimentoBaseNatal"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' The Natal column mirrors the Ferias one above, but it filters on
                                ' TotalN instead of TotalF.
                                SqlAux = "UPDATE VencimentosSubFeriasNatal "
                                SqlAux += "SET VencimentosSubFeriasNatal.VencimentoBaseNatal = Vencimentos.VencimentoBase "
                                SqlAux += "FROM VencimentosSubFeriasNatal INNER JOIN Vencimentos ON VencimentosSubFeriasNatal.FK_Vencimento = Vencimentos.PK_Vencimento "
                                SqlAux += "WHERE (VencimentosSubFeriasNatal.TotalN <> 0)"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "ValorVencBaseFerias"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' ValorVencBaseFerias uses the same source and the same TotalF
                                ' filter as VencimentoBaseFerias. Right after creation, both
                                ' columns hold identical values on each row.
                                SqlAux = "UPDATE VencimentosSubFeriasNatal "
                                SqlAux += "SET VencimentosSubFeriasNatal.ValorVencBaseFerias = Vencimentos.VencimentoBase "
                                SqlAux += "FROM VencimentosSubFeriasNatal INNER JOIN Vencimentos ON VencimentosSubFeriasNatal.FK_Vencimento = Vencimentos.PK_Vencimento "
                                SqlAux += "WHERE (VencimentosSubFeriasNatal.TotalF <> 0)"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "ValorVencBaseNatal"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' ValorVencBaseNatal follows VencimentoBaseNatal in the same way,
                                ' using the TotalN filter.
                                SqlAux = "UPDATE VencimentosSubFeriasNatal "
                                SqlAux += "SET VencimentosSubFeriasNatal.ValorVencBaseNatal = Vencimentos.VencimentoBase "
                                SqlAux += "FROM VencimentosSubFeriasNatal INNER JOIN Vencimentos ON VencimentosSubFeriasNatal.FK_Vencimento = Vencimentos.PK_Vencimento "
                                SqlAux += "WHERE (VencimentosSubFeriasNatal.TotalN <> 0)"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select


                    Case "VencimentosAnoMesActivo"
                        Select Case Campo

                            Case "FolhaVencimentosUnica"
                                ' FolhaVencimentosUnica starts at 0 on existing periods, and
                                ' PublicarVencimento starts at 1 in the branch below.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "PublicarVencimento"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 1"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "Escola"
                        Select Case Campo

                            Case "CodigoServicoCPME", "NIFRepresentanteLegal", "FicheiroDGT_Balcao", "FicheiroDGT_ContaEmissora", "FicheiroDGT_Codigo"
                                ' These school identifiers are text columns and start as empty
                                ' strings.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "FK_DRE"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0 "
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' FK_DRE is zeroed before ColocaValorCodProvimentoME runs, so rows
                                ' that helper does not set keep 0.
                                ActualizacoesFuncoes.ColocaValorCodProvimentoME()

                            Case Else

                        End Select

                    Case "ME_Situacao_PD"
                        Select Case Campo

                            Case "CodSitD", "CodSitND"
                                ' installado.... por causa das abreviaturas unicas e o valor por defeito + o do escalao
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = ''"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' Both columns share the blanking step, but only creating CodSitND
                                ' also runs CorrigeTabelaSituacaoPD. That helper therefore sees
                                ' both columns only if CodSitD was created first.
                                If Campo = "CodSitND" Then
                                    ' para os recibos por receber 
                                    ActualizacoesMISI.CorrigeTabelaSituacaoPD()
                                End If


                            Case Else

                        End Select

                    Case "TabelaRubricas"
                        Select Case Campo

                            Case "Abreviatura"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = ''"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' As with the ME_Acessos Abreviatura branch, the column is blanked
                                ' before ColocaAbreviaturasTabelaRubricas fills it.
                                ActualizacoesFuncoes.ColocaAbreviaturasTabelaRubricas()

                            Case Else

                        End Select


                    Case "VencimentosAbonoFalhas"
                        Select Case Campo

                            Case "NumeroDiasAbono", "TributavelIRSRetro"
                                ' Both columns start at 0 on existing allowance rows.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "ValorTotalDias"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' This moves the amount from ValorFixo into the new ValorTotalDias
                                ' in three steps: zero, copy, then clear the source. A row with
                                ' ValorFixo 50 ends with ValorTotalDias 50 and ValorFixo 0.
                                ' Swapping the last two statements would copy 0 instead, and a
                                ' NULL ValorFixo is copied as NULL over the initial 0.
                                SqlAux = "UPDATE " & Tabela & " SET " & Campo & " = ValorFixo"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                SqlAux = "UPDATE " & Tabela & " SET ValorFixo = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosTrabalhoNocturno"
                        Select Case Campo

                            Case "NumeroHoras", "HorarioCompleto"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "ValorTotalHoras"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' This is the same zero, copy and clear move as ValorTotalDias in
                                ' VencimentosAbonoFalhas, here from ValorFixo into
                                ' ValorTotalHoras.
                                SqlAux = "UPDATE " & Tabela & " SET " & Campo & " = ValorFixo"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                SqlAux = "UPDATE " & Tabela & " SET ValorFixo = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosCessacaoFuncoes"
                        Select Case Campo

                            Case "RemuneracaoDoMes"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' RemuneracaoDoMes is taken from the linked salary's
                                ' VencimentoHorario. Rows with no matching Vencimentos record keep
                                ' 0.
                                SqlAux = "UPDATE VencimentosCessacaoFuncoes SET VencimentosCessacaoFuncoes.RemuneracaoDoMes =  Vencimentos.VencimentoHorario "
                                SqlAux += "FROM VencimentosCessacaoFuncoes INNER JOIN Vencimentos ON VencimentosCessacaoFuncoes.FK_Vencimento = Vencimentos.PK_Vencimento"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' The four renames are tied to the creation of RemuneracaoDoMes.
                                ' They are attempted only on the call that adds it, and only after
                                ' the copy above.
                                AlteraNomeCampo("VencimentosCessacaoFuncoes", "Dias", "DiasFerias")
                                AlteraNomeCampo("VencimentosCessacaoFuncoes", "DiasR", "DiasContrato")
                                AlteraNomeCampo("VencimentosCessacaoFuncoes", "ValorFixo", "ValorRetroactivo")
                                AlteraNomeCampo("VencimentosCessacaoFuncoes", "ValorFixoR", "ValorRetroactivoR")

                            Case "ValorTotalDiasFerias", "ValorTotalFerias", "NumMesesContrato", "NumDiasContrato"
                                ' These columns start at 0 on existing cessation records.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "ValorDiasFormula", "ValorTotalDiasContrato", "ValorTotalContrato"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "PessoalHabilitacoes"
                        Select Case Campo

                            Case "FK_Pessoal" ' passar de processo para fk_pessoal
                                ' The new FK_Pessoal starts at 0 on every row. It is then linked
                                ' by matching each row's Processo against Pessoal.NUMPROC, so a
                                ' row with no matching number keeps 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                SqlAux = "UPDATE PessoalHabilitacoes set PessoalHabilitacoes.FK_Pessoal =  Pessoal.PK_Pessoal FROM PessoalHabilitacoes INNER JOIN Pessoal ON PessoalHabilitacoes.Processo = Pessoal.NUMPROC"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                ' Processo is dropped right after the copy, so the match cannot be
                                ' redone later. An unmatched row is left with FK_Pessoal 0 and
                                ' nothing left to relink it by.
                                SqlAux = "ALTER TABLE " & Tabela & " DROP COLUMN Processo"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                        ' PESSOAL ESTAGIO
                    Case "PessoalEstagio"
                        Select Case Campo

                            Case "FK_Pessoal" ' passar de processo para fk_pessoal
                                ' PessoalEstagio goes through the same three steps as
                                ' PessoalHabilitacoes: zero, link through NUMPROC, then drop
                                ' Processo.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                SqlAux = "UPDATE PessoalEstagio set PessoalEstagio.FK_Pessoal =  Pessoal.PK_Pessoal FROM PessoalEstagio INNER JOIN Pessoal ON PessoalEstagio.Processo = Pessoal.NUMPROC"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                                SqlAux = "ALTER TABLE " & Tabela & " DROP COLUMN Processo"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select


                    Case "Config"
                        Select Case Campo

                            Case "UtilizaGestaoProcessos", "FK_FuncResponsavelVenc"
                                ' Both Config columns start at 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "UtilizaGestaoProcessosVenc"
                                ' coloca o valor pretendido na tabela config
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = UtilizaGestaoProcessos "
                                ' The new column copies UtilizaGestaoProcessos from the same row,
                                ' so UtilizaGestaoProcessos must be created first.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "MostraDadosConfigEmail"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0, SMTP = '', LoginContaMail = '', PasswContaMail = '' "
                                ' Creating MostraDadosConfigEmail also blanks SMTP, LoginContaMail
                                ' and PasswContaMail on each Config row, overwriting what they
                                ' held. Those three columns must already exist for this statement
                                ' to run.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case "PortaSMTP"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = '' "
                                ' PortaSMTP is seeded as an empty string, not 0.
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosBaseRetroactivos"
                        Select Case Campo

                            Case "PrevistoMeses", "PrevistoDias", "PrevistoTotal"
                                ' The three forecast columns start at 0 on existing retroactive
                                ' records.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select


                    Case "VencimentosDescontosIRS"
                        Select Case Campo

                            Case "ValorTributavelPensoes", "TaxaAplicadaPensoes", "DescontoPensoes"
                                ' The pension-related IRS columns start at 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "FicheiroADSEValores"
                        Select Case Campo

                            Case "Remuneracao123Valor", "Desconto123Valor", "Contribuicao123Valor"
                                ' The three 123Valor columns start at 0. FicheiroSSValores and
                                ' FicheiroBancoValores below give their own 123Valor columns the
                                ' same treatment.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "FicheiroSSValores"
                        Select Case Campo

                            Case "Remuneracao123Valor"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "FicheiroBancoValores"
                        Select Case Campo

                            Case "Abonos123Valor", "Descontos123Valor", "Receber123Valor"
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select
                    Case "RequisicaoFundos"
                        Select Case Campo

                            Case "Observacoes"
                                ' Observacoes starts as an empty string on existing fund requests.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = ''"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosSubsidioFamiliar"
                        Select Case Campo

                            Case "NumFilhosEntre12e36Meses", "ValorFilhosEntre12e36Meses"
                                ' Both new child-bracket columns start at 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosDescontosIRSSupl"
                        Select Case Campo

                            Case "ValorTributavelFerias", "TaxaAplicadaFerias", "ValorDescontoFerias", "ValorTributavelNatal", "TaxaAplicadaNatal", "ValorDescontoNatal"
                                ' The six supplementary IRS columns for Ferias and Natal start at
                                ' 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "FicheiroIRSValores"
                        Select Case Campo

                            Case "TributavelIRSSupl", "DescontoIRSSupl", "Sujeitos_Rendimentos", "Sujeitos_IRS", "Sujeitos_Contribuicoes", "Sujeitos_Sindicatos", "Sujeitos_Sobretaxa", "NaoSujeitos_Rendimentos", "NaoSujeitos_IRS", "NaoSujeitos_Contribuicoes", "NaoSujeitos_Sindicatos", "NaoSujeitos_Sobretaxa", "Isentos_Rendimentos", "Isentos_IRS", "Isentos_Contribuicoes", "Isentos_Sindicatos", "Isentos_Sobretaxa"
                                ' Each listed IRS file total starts at 0. Any other
                                ' FicheiroIRSValores column falls to Case Else and gets only the
                                ' ADD.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "FicheiroIRS"
                        Select Case Campo

                            Case "Mes"
                                ' Mes is set by year: rows with Ano below 2013 get 0, and rows
                                ' with Ano 2013 get 1. Rows with a later Ano are touched by
                                ' neither statement and keep what the ADD left. The two WHERE
                                ' clauses do not overlap, so their order does not matter.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0 WHERE (Ano < 2013)"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)
                                SqlAux = "UPDATE " & Tabela & " SET " & Campo & " = 1 WHERE (Ano = 2013)"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "FicheiroIRSValoresLOG"
                        Select Case Campo

                            Case "NomeFicheiro"
                                ' NomeFicheiro starts as an empty string on existing log rows.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = ''"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "VencimentosDoenca"
                        Select Case Campo

                            Case "DiasZeroPerc", "ValorDiasZeroPerc", "ValorFinalZeroPerc", "DiasNoventaPerc", "ValorDiasNoventaPerc", "ValorFinalNoventaPerc", "DiasCemPerc", "ValorDiasCemPerc", "ValorFinalCemPerc"
                                ' The nine illness-day and illness-value columns start at 0.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                    Case "OutrasEscolasEscolhidas"
                        Select Case Campo

                            Case "FK_Agrupamento"
                                ' FK_Agrupamento starts at 0 on existing rows.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)


                            Case Else

                        End Select

                    Case "GuiasVencimentos"
                        Select Case Campo

                            Case "MesAdicional"
                                ' MesAdicional starts at 0 on existing salary guides.
                                Dim SqlAux As String = "UPDATE " & Tabela & " SET " & Campo & " = 0"
                                ActualizacoesFuncoes.ExecuteSQL(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SqlAux)

                            Case Else

                        End Select

                End Select

            End If

        Catch ex As Exception
            ' The log entry names the column and the table and records only ex.Message; the
            ' exception is not rethrown, so the caller carries on. This routine opens no
            ' transaction of its own, so statements that ran before the failure stay applied. If
            ' the ADD succeeded but the backfill failed, the column now exists and any later call
            ' skips the backfill.
            EscreveLogErro("Criar campo '" & Campo & "' na tabela '" & Tabela & "'", ex.Message)

        End Try

    End Sub

#End Region


End Class


End Namespace
