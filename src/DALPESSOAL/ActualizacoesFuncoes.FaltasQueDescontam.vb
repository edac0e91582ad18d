#Region "Imports..."

Imports LorroTix.SubSonicHelper.ConnString
Imports SubSonic
Imports InovarMais.Core

#End Region

Namespace LorroTix.DALPESSOAL
    Partial Public Class ActualizacoesFuncoes

#Region "Metodos de Fecho do Vencimento à Regra..."

        ''' <summary>
        ''' Sets the salary deduction flags of each listed absence type to fixed values. Each
        ''' statement is a plain UPDATE, so an absence type with no FaltasDescontaVencimento row is
        ''' skipped, not created. Running the method again gives the same state. Columns not named
        ''' in a SET keep what was stored.
        ''' </summary>
        Public Shared Sub ColocaFaltasQueDescontamNoVencimento()

            ' Starts empty, then the first statement is assigned with = and every later one is
            ' appended with &=. The text order is therefore the execution order, which decides the
            ' final values for any key written twice. Rows are matched only by FK_Falta, and no
            ' statement here reads existing values.
            Dim sql As String = ""

            ' Flags are 0 or 1. The RC_ and RSS_ columns are separate sets, so one absence type
            ' can have different values in each.
            sql = "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 6); "

            ' FK_Falta 20 matches 6 and 28 in every flag except Rc_Cga, which is 1 here and 0
            ' there. This is the smallest difference between two rows in the batch.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 1, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 20); "

            ' FK_Falta 28 uses the SubRef-only form: RC_SubRef and RSS_SubRef at 1 and every other
            ' flag at 0. The same form is used for 6, 48, 46, 47, 77, 62, 56, 12, 43, 24, 26, 25,
            ' 29, 64, 45, 44 and the two GetPKFalta rows for 69 and 70.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 28); "

            ' Rows that set Rc_Parentalidade = 1 mostly name RC_ParentalidadeTipoTaxa as well.
            ' Those that don't (72, 68, 88, 86, 87, 89, 90) keep whatever rate type was already
            ' stored.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 4 " _
            & "WHERE (FK_Falta = 8); "

            ' FK_Falta 9 gets exactly the flags and rate type 4 that 8 gets. In the service time
            ' method the same literal 9 gets every flag at 0, so the two tables treat this key
            ' differently.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 4 " _
            & "WHERE (FK_Falta = 9); "

            ' FK_Falta 74 differs from 8, 9 and 71 only in RC_ParentalidadeTipoTaxa, which is 1
            ' instead of 4. The rate types written in this method are 1, 2, 3 and 4.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 1 " _
            & "WHERE (FK_Falta = 74); "

            ' FK_Falta 71 is the third row with these parental flags and rate type 4, after 8 and
            ' 9.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 4 " _
            & "WHERE (FK_Falta = 71); "

            ' FK_Falta 48 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 48); "

            ' FK_Falta 46 uses the SubRef-only form, like 48 before it and 47 after it.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 46); "

            ' FK_Falta 47 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 47); "

            ' FK_Falta 17 gets every flag at 0, so under these columns it deducts nothing.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 0, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 0, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 17); "

            ' FK_Falta 32 sets Vencimento on both sides with no other deduction flag beyond
            ' SubRef, the same as 65, 35, 34 and 33. All five also get the Total form in the
            ' service time method.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 1, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 32); "

            ' FK_Falta 77 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 77); "

            ' FK_Falta 62 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 62); "

            ' FK_Falta 56 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 56); "

            ' FK_Falta 2 is the only key in this batch that sets RC_Injustificada and
            ' Rss_Injustificada, both to 1. Every other statement writes 0 to both, so after a run
            ' no other listed key carries either flag.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 1, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 1, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 2); "

            ' FK_Falta 12 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 12); "

            ' FK_Falta 16, 14, 15 and 13 share the same flags, with both Rc_Doenca and Rc_Cga at
            ' 1. The row resolved by GetPKFalta at the end is given the same flags.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 1, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 1, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 16); "

            ' FK_Falta 14 repeats the flags of 16. In the service time table, however, 14 gets
            ' every flag at 0 while 13 and 15 get the 30Mais form, and 16 is not set there at all.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 1, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 1, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 14); "

            ' FK_Falta 15 uses the same flags as 16 and 14.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 1, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 1, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 15); "

            ' FK_Falta 13 uses the same flags as 16, 14 and 15. Changing one of these four without
            ' the others breaks the grouping the shared comment above describes.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 1, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 1, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 13); "

            ' FK_Falta 43 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 43); "

            ' FK_Falta 24 uses the SubRef-only form. In the service time method, 24, 25 and 26 get
            ' every flag at 0.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 24); "

            ' FK_Falta 26 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 26); "

            ' FK_Falta 25 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 25); "

            ' FK_Falta 29 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 29); "

            ' FK_Falta 67 sets RC_Vencimento and Rc_Cga together, with RSS_Vencimento at 1, the
            ' same as 31. Both keys also get the Total form in the service time table.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 1, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 1, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 67); "

            ' FK_Falta 64 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 64); "

            ' FK_Falta 45 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 45); "

            ' FK_Falta 44 uses the SubRef-only form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 44); "

            ' FK_Falta 65 takes the Vencimento-on-both-sides form shared with 32, 35, 34 and 33.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 1, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 65); "

            ' FK_Falta 5 is the only key given RC_ParentalidadeTipoTaxa = 2. Its other flags match
            ' the rows for 8, 9 and 71.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 2 " _
            & "WHERE (FK_Falta = 5); "

            ' FK_Falta 85 and 55 are the only rows here with RC_SubRef = 1 but RSS_SubRef = 0.
            ' They mark Rss_Ss instead.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 0, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 1 " _
            & "WHERE (FK_Falta = 85); "

            ' Rss_Ss is also 1 for FK_Falta 49, but 49 keeps RSS_SubRef at 1. So 85 and 55 are the
            ' only listed rows where the RSS_ side carries Rss_Ss alone.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 0, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 1 " _
            & "WHERE (FK_Falta = 55); "

            ' FK_Falta 72 has the same flags as 8, 9 and 71 but writes no rate type. After a run,
            ' its RC_ParentalidadeTipoTaxa may differ from theirs depending on what the row
            ' already held.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 72); "

            ' FK_Falta 60 is the only parental row whose RC_Vencimento = 1 survives the batch. 58
            ' also sets it, but a later statement resets 58's RC_Vencimento to 0.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 1, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 1 " _
            & "WHERE (FK_Falta = 60); "

            ' FK_Falta 73 is the only key given RC_ParentalidadeTipoTaxa = 3.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 3 " _
            & "WHERE (FK_Falta = 73); "

            ' FK_Falta 4 uses rate type 1, the same as 74 and 60.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 1 " _
            & "WHERE (FK_Falta = 4); "

            ' FK_Falta 35 takes the Vencimento-on-both-sides form. It matches 34 and 33 that
            ' follow.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 1, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 35); "

            ' FK_Falta 34 takes the Vencimento-on-both-sides form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 1, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 34); "

            ' FK_Falta 33 takes the Vencimento-on-both-sides form.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 1, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 33); "

            ' FK_Falta 31 has the same flags as 67: RC_Vencimento, Rc_Cga and RSS_Vencimento all
            ' at 1.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 1, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 1, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 31); "

            ' FK_Falta 68 sets the parental flags without naming RC_ParentalidadeTipoTaxa, like
            ' 72.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 68); "

            ' FK_Falta 49 is the only row combining Rc_Cga = 1 with Rss_Ss = 1, and it keeps
            ' SubRef at 1 on both sides.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 1, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 1 " _
            & "WHERE (FK_Falta = 49); "

            ' FK_Falta 61 is set again near the end with the same flags but without
            ' RC_ParentalidadeTipoTaxa. The statements run in order, so the rate type 1 written
            ' here is what remains.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 1  " _
            & "WHERE (FK_Falta = 61); "

            ' FK_Falta 58 is set again a few statements below, and the statements run in order.
            ' The later one leaves RC_Vencimento and Rc_Doenca at 0. It does not name
            ' RC_ParentalidadeTipoTaxa, so the rate type 1 written here stays.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 1, Rc_Doenca = 1, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0, RC_ParentalidadeTipoTaxa = 1 " _
            & "WHERE (FK_Falta = 58); "

            ' FK_Falta 88 uses the parental flags without a rate type. The same flags are written
            ' for 86, 87, 89, 90 and for the final statements on 58 and 61.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 88); "

            ' After this statement, 58 ends with the same state as 61 once both batches of
            ' statements have run: the parental flags, RSS_Vencimento 1 and rate type 1 carried
            ' over from the earlier statement.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 58); "

            ' FK_Falta 86 uses the parental flags without a rate type.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 86); "

            ' FK_Falta 87 uses the parental flags without a rate type.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 87); "

            ' FK_Falta 89 uses the parental flags without a rate type.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 89); "

            ' FK_Falta 90 uses the parental flags without a rate type.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 90); "

            ' This repeat writes the same flag values that the earlier statement for 61 wrote. It
            ' changes nothing unless the two are edited apart, and then the values here win
            ' because this statement runs later.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 1, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = 61); "

            ' From here on, the key comes from GetPKFalta rather than a literal, so the row
            ' updated depends on what that call returns at run time.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = " & GetPKFalta(69, "Auto Formação") & "); "

            ' The same number and description are passed in
            ' ColocaFaltasQueDescontamNoTempoServico. Keep both calls identical so the two tables
            ' are set for the same absence type.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 0, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 0, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 0, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = " & GetPKFalta(70, "Deslocação pelo Enc. Edu. ao Estabelcimento de Ensino") & "); "

            ' This statement has no closing semicolon. Any statement appended after it needs one
            ' first.
            sql &= "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = 1, RC_Vencimento = 0, Rc_Doenca = 1, Rc_Parentalidade = 0, RC_Injustificada = 0, Rc_Cga = 1, " _
            & "RSS_SubRef = 1, RSS_Vencimento = 1, Rss_Injustificada = 0, Rss_Ss = 0 " _
            & "WHERE (FK_Falta = " & GetPKFalta(9, "DOENÇA DECORRENTE DE DEFICIÊNCIA DE FUNCIONÁRIO") & ") "

            ' The whole batch goes to the database in one call on the Pessoal connection.
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, sql)

        End Sub

        ''' <summary>
        ''' Writes one absence type's full set of salary flags from the arguments. Unlike the
        ''' fixed-value method, it always sets RC_ParentalidadeTipoTaxa, so a caller must pass the
        ''' stored rate type to keep it. ModifiedON and ModifiedBy are not touched.
        ''' </summary>
        Public Shared Sub ColocaFaltasQueDescontamNoVencimento(RCSubRef As Integer, RCVencimento As Integer, RcDoenca As Integer, RcParentalidade As Integer, _
                                                            RCInjustificada As Integer, RcCga As Integer, RSSSubRef As Integer, RSSVencimento As Integer, _
                                                            RssInjustificada As Integer, RssSs As Integer, RCParentalidadeTipoTaxa As Integer, _
                                                            FKFalta As Integer)
            ' This overload has the same name as the fixed batch, and the parameter list tells
            ' them apart. For example, the arguments 1,0,0,1,0,0,1,1,0,0,4,8 leave FK_Falta 8
            ' exactly as the fixed batch does. The argument order follows the column order of the
            ' SET clause, not alphabetical order.
            Dim sql As String = ""

            ' The arguments are Integers concatenated into the text, so each one appears as a
            ' plain number. If FKFalta has no row, nothing is created.
            sql = "UPDATE FaltasDescontaVencimento " _
            & "SET RC_SubRef = " & RCSubRef _
            & ", RC_Vencimento = " & RCVencimento _
            & ", Rc_Doenca = " & RcDoenca _
            & ", Rc_Parentalidade = " & RcParentalidade _
            & ", RC_Injustificada = " & RCInjustificada _
            & ", Rc_Cga = " & RcCga _
            & ", RSS_SubRef = " & RSSSubRef _
            & ", RSS_Vencimento = " & RSSVencimento _
            & ", Rss_Injustificada = " & RssInjustificada _
            & ", Rss_Ss = " & RssSs _
            & ", RC_ParentalidadeTipoTaxa = " & RCParentalidadeTipoTaxa _
            & " WHERE (FK_Falta = " & FKFalta & "); "

            ' This uses the same connection as the fixed batch. Calling it after
            ' ColocaFaltasQueDescontamNoVencimento() leaves this key with the values passed here,
            ' because the later UPDATE replaces every column it names.
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, sql)
        End Sub

        ''' <summary>
        ''' Changes only the parental rate type of one absence type and stamps the change.
        ''' ModifiedON comes from the database server clock and ModifiedBy from Versao.
        ''' </summary>
        Public Shared Sub UpdateTipoPercentagemParentalidade(RCParentalidadeTipoTaxa As Integer, FKFalta As Integer, Versao As String)
            ' Only RC_ParentalidadeTipoTaxa and the two audit columns change, so the flags written
            ' by either salary method stay as they were. A key whose Rc_Parentalidade is 0 still
            ' has its rate type stored.
            Dim strSql As String = ""

            ' Versao is sent as the parameter @Versao, while the two Integers are concatenated
            ' into the text as numbers.
            strSql = "UPDATE FaltasDescontaVencimento " _
            & "SET RC_ParentalidadeTipoTaxa = " & RCParentalidadeTipoTaxa _
            & ", ModifiedON = GETDATE()" _
            & ", ModifiedBy = @Versao" _
            & " WHERE (FK_Falta = " & FKFalta & "); "

            ' The name passed to SQL.Parameter matches the @Versao placeholder in strSql. Keep the
            ' two in step when changing either.
            SQL.X(SubsonicProviderHelpers.Pessoal, strSql, SQL.Parameter("Versao", Versao))
        End Sub

#End Region

#Region "Metodos de Fecho do Tempo de Serviço à Regra..."
        ''' <summary>
        ''' Sets the service time flags per absence type. Each row shown has one of three forms: the
        ''' Total group at 1 with AposentTotal 1, the 30Mais group at 1 with AposentTotal 0, or
        ''' everything at 0. AposentTotal has no 30Mais counterpart. As with the salary method,
        ''' these are UPDATEs only, a missing row is skipped, and rerunning gives the same state.
        ''' </summary>
        Public Shared Sub ColocaFaltasQueDescontamNoTempoServico()
            ' The build pattern matches the salary batch: the first statement is assigned and the
            ' rest are appended in order. All statements go to FaltasDescontaTempoServico, and
            ' none of them touches FaltasDescontaVencimento.
            Dim sql As String = ""

            ' FK_Falta 2 gets the Total form here. It is also the injustificada row in the salary
            ' batch.
            sql = "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 2); "

            ' FK_Falta 9 gets every flag at 0 here, although the salary batch gives it the
            ' parental flags with rate type 4.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 0, Prog30Mais = 0, ProgTotal = 0, AposentTotal = 0, Conc30Mais = 0, ConcTotal = 0 " & _
            "WHERE (FK_Falta = 9); "

            ' FK_Falta 13 and 15 set only the 30Mais flags, leaving every Total flag and
            ' AposentTotal at 0.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 1, AntigTotal = 0, Prog30Mais = 1, ProgTotal = 0, AposentTotal = 0, Conc30Mais = 1, ConcTotal = 0 " & _
            "WHERE (FK_Falta = 13); "

            ' FK_Falta 14 is all 0 here, while 13 and 15 on either side take the 30Mais form. In
            ' the salary table, all three share one set of flags.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 0, Prog30Mais = 0, ProgTotal = 0, AposentTotal = 0, Conc30Mais = 0, ConcTotal = 0 " & _
            "WHERE (FK_Falta = 14); "

            ' FK_Falta 15 repeats the 30Mais form of 13.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 1, AntigTotal = 0, Prog30Mais = 1, ProgTotal = 0, AposentTotal = 0, Conc30Mais = 1, ConcTotal = 0 " & _
            "WHERE (FK_Falta = 15); "

            ' FK_Falta 24 gets every flag at 0. The same holds for 25 and 26, all three of which
            ' use the SubRef-only form in the salary batch.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 0, Prog30Mais = 0, ProgTotal = 0, AposentTotal = 0, Conc30Mais = 0, ConcTotal = 0 " & _
            "WHERE (FK_Falta = 24); "

            ' FK_Falta 25 gets every flag at 0.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 0, Prog30Mais = 0, ProgTotal = 0, AposentTotal = 0, Conc30Mais = 0, ConcTotal = 0 " & _
            "WHERE (FK_Falta = 25); "

            ' FK_Falta 26 gets every flag at 0.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 0, Prog30Mais = 0, ProgTotal = 0, AposentTotal = 0, Conc30Mais = 0, ConcTotal = 0 " & _
            "WHERE (FK_Falta = 26); "

            ' FK_Falta 31 begins the run of Total-form rows. Every key that keeps RC_Vencimento =
            ' 1 in the salary batch, except 60, is given this form here: 31, 32, 33, 34, 35, 65
            ' and 67.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 31); "

            ' FK_Falta 32 takes the Total form.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 32); "

            ' FK_Falta 33 takes the Total form.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 33); "

            ' FK_Falta 34 takes the Total form.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 34); "

            ' FK_Falta 35 takes the Total form.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 35); "

            ' FK_Falta 40 and 41 are set only in this table. The salary method does not touch
            ' them.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 40); "

            ' FK_Falta 41 takes the Total form, the same as 40.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 41); "

            ' FK_Falta 65 takes the Total form, matching its Vencimento flags in the salary batch.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 65); "

            ' FK_Falta 67 takes the Total form, the same as 31, which shares its salary flags.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = 67); "

            ' No closing semicolon here either. Keep this statement last or add one before
            ' appending another.
            sql &= "UPDATE FaltasDescontaTempoServico " & _
            "SET Antig30Mais = 0, AntigTotal = 1, Prog30Mais = 0, ProgTotal = 1, AposentTotal = 1, Conc30Mais = 0, ConcTotal = 1 " & _
            "WHERE (FK_Falta = " & GetPKFalta(70, "Deslocação pelo Enc. Edu. ao Estabelcimento de Ensino") & ") "

            ' The whole batch goes to the database in one call on the Pessoal connection.
            ExecuteSQL(SubsonicProviderHelpers.Pessoal, sql)
        End Sub
#End Region

    End Class
End Namespace
