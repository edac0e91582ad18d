' Applies a one-off schema and data update to the Pessoal database, keyed by the string returned
' from Version. ChildRun first looks for that string in Versao and stops if it finds it. Otherwise
' it adds four float columns to VencimentosDescontos, creates discount types 140 and 150, renames
' the description of type 130 and rebuilds the IRT bracket table. Only for one NC value read from
' Escola does it also rewrite base pay for matching staff and the matching Escaloes rows. Each of
' those salary changes first writes a D_LOG row holding the old value, then updates the row.
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
Friend Class Pessoal_2013430
    Inherits PessoalHelper
    Implements IUpdateBD
    ''' <summary>
    ''' Stored as CreatedBy and ModifiedBy in every D_LOG row this class writes, so those log
    ''' entries can be traced back to this update.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.430"
    ''' <summary>
    ''' Tells the IUpdateBD caller that this update targets the Pessoal database.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Pessoal
        End Get
    End Property

    ''' <summary>
    ''' A fixed timestamp exposed through IUpdateBD.CreatedOn; it is a constant and is not the time
    ''' the update ran.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2026, 1, 5, 18, 0, 0)
        End Get
    End Property

    ''' <summary>
    ''' ChildRun compares this string with Versao.Ver, so changing it makes the guard look for a
    ''' different row.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.430"
    End Function


#Region "1 - Common Run Method"
    ''' <summary>
    ''' The IUpdateBD entry point, which only forwards pkEscola to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
#End Region

    ''' <summary>
    ''' pkEscola is not read here; the school is identified instead by the NC value read from Escola
    ''' further down.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Verificar se já está feito...
        Dim SQL = "SELECT PK_Versao FROM Versao WHERE (Ver = @Version) GROUP BY PK_Versao"
        ' Any matching row means this version is already recorded, so every step below is skipped.
        Dim DataT = Q([Shared].BdItem.Pessoal, SQL, Parameter("Version", Me.Version))
        If DataT.Rows.Count() > 0 Then Exit Sub


        ' The arguments give column, table, SQL type and default value, so the four new
        ' VencimentosDescontos columns are nullable floats defaulting to 0.
        CriaCampo("Taxa_PT", "VencimentosDescontos", "FLOAT NULL", "0")
        CriaCampo("IncidenciaVB_PT", "VencimentosDescontos", "FLOAT NULL", "0")
        CriaCampo("DescontoVB_PT", "VencimentosDescontos", "FLOAT NULL", "0")
        CriaCampo("DescontoEntidadeVB_PT", "VencimentosDescontos", "FLOAT NULL", "0")

        ' Types 140 and 150 share the short name, the 3, the "V" and 0.0, and differ only in the
        ' parenthesised suffix of the long description.
        DALPESSOAL.ActualizacoesFuncoes.CriaNovoDesconto(140, "Contrib. sociais de PT", "Contribuições sociais de Portugal (CGA)", 3, "V", 0.0)
        DALPESSOAL.ActualizacoesFuncoes.CriaNovoDesconto(150, "Contrib. sociais de PT", "Contribuições sociais de Portugal (ADSE)", 3, "V", 0.0)

        ' Adds the (SS) suffix to type 130 so the three contribution types read apart; because the
        ' WHERE matches the old exact text, a second run changes nothing.
        SQL = "UPDATE Descontos SET Descricao = 'Contribuições sociais de Portugal (SS)' WHERE (Descricao = 'Contribuições sociais de Portugal') AND (TipoDesconto = 130)"
        X([Shared].BdItem.Pessoal, SQL, EmptyParam)

        ' Runs before the NC branch, so the bracket table is rebuilt whichever school the database
        ' belongs to.
        CriaRegistosIRT()

        SQL = "SELECT NC FROM Escola GROUP BY NC"
        DataT = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, EmptyParam)


        If DataT.Rows.Count() > 0 Then
            ' Only the first NC row is examined. A missing NC yields "0", which matches no Case,
            ' and any NC other than the listed one also falls through with no salary change.
            Select Case DataRows.Try(DataT.Rows.Item(0), "NC", "0")
                Case "600087611"
                    ' Each Indice/amount pair here is repeated below for the Escaloes table, so
                    ' the two lists must change together or staff pay and the category table will
                    ' disagree; "S" is compared with Pessoal.Docente.
                    UpdateVencimentoBase(167, 1714.11, "S")
                    UpdateVencimentoBase(188, 1910.67, "S")
                    UpdateVencimentoBase(205, 2073.43, "S")
                    UpdateVencimentoBase(218, 2197.89, "S")
                    UpdateVencimentoBase(235, 2360.65, "S")
                    UpdateVencimentoBase(245, 2456.38, "S")
                    UpdateVencimentoBase(272, 2715.45, "S")
                    UpdateVencimentoBase(299, 2982.61, "S")
                    UpdateVencimentoBase(340, 3391.6, "S")
                    UpdateVencimentoBase(370, 3690.84, "S")
                    UpdateVencimentoBase(151, 1565.39, "S")
                    UpdateVencimentoBase(126, 1333.01, "S")
                    UpdateVencimentoBase(112, 1202.88, "S")
                    UpdateVencimentoBase(89, 986.1, "S")

                    'Dos escalões
                    Dim PkCat = -10
                    ' PkCat is matched against GrupoEscalao.IDCategoria, so only Escaloes rows in
                    ' groups of that category are touched.
                    UpdateValoresTabelaEscaloes_D(167, PkCat, 1714.11)
                    UpdateValoresTabelaEscaloes_D(188, PkCat, 1910.67)
                    UpdateValoresTabelaEscaloes_D(205, PkCat, 2073.43)
                    UpdateValoresTabelaEscaloes_D(218, PkCat, 2197.89)
                    UpdateValoresTabelaEscaloes_D(235, PkCat, 2360.65)
                    UpdateValoresTabelaEscaloes_D(245, PkCat, 2456.38)
                    UpdateValoresTabelaEscaloes_D(272, PkCat, 2715.45)
                    UpdateValoresTabelaEscaloes_D(299, PkCat, 2982.61)
                    UpdateValoresTabelaEscaloes_D(340, PkCat, 3391.6)
                    UpdateValoresTabelaEscaloes_D(370, PkCat, 3690.84)
                    UpdateValoresTabelaEscaloes_D(151, PkCat, 1565.39)
                    UpdateValoresTabelaEscaloes_D(126, PkCat, 1333.01)
                    UpdateValoresTabelaEscaloes_D(112, PkCat, 1202.88)
                    UpdateValoresTabelaEscaloes_D(89, PkCat, 986.1)


            End Select
        End If



    End Sub

    ''' <summary>
    ''' Replaces the bracket rows for AnoIRT rather than merging them: rows already present for that
    ''' year are deleted first, so a rerun never leaves duplicate brackets.
    ''' </summary>
    Private Sub CriaRegistosIRT()

        Dim AnoIRT As Integer = 2026

        'Verificar se já está criada a tabela do IRT.
        Dim SQL As String
        SQL = "SELECT PK_IRT FROM TabelaIRT WHERE (AnoCivil = @Ano)"
        Dim DataT = Q([Shared].BdItem.Pessoal, SQL, Parameter("Ano", AnoIRT))
        If DataT.Rows.Count() > 0 Then
            SQL = "DELETE FROM TabelaIRT WHERE (AnoCivil = @Ano)"
            X([Shared].BdItem.Pessoal, SQL, Parameter("Ano", AnoIRT))
        End If

        ' The brackets are contiguous, since each LimiteDe is the previous LimiteAte plus one and
        ' ValorExcesso repeats LimiteDe; for example, the 2º row covers 150001 to 200000 with
        ' ValorExcesso 150001, and the last row caps at 99999999.
        SQL = "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '1º Escalão', 0, 150000, 'Parcela Fixa', 0, 0, 'excesso de', 0);"

        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '2º Escalão', 150001, 200000, 'Parcela Fixa', 12500, 16, 'excesso de', 150001);"

        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '3º Escalão', 200001, 300000, 'Parcela Fixa', 31250, 18, 'excesso de', 200001);"

        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '4º Escalão', 300001, 500000, 'Parcela Fixa', 49250, 19, 'excesso de', 300001);"

        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '5º Escalão', 500001, 1000000, 'Parcela Fixa', 87250, 20, 'excesso de', 500001);"

        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '6º Escalão', 1000001, 1500000, 'Parcela Fixa', 187250, 21, 'excesso de', 1000001);"

        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '7º Escalão', 1500001, 2000000, 'Parcela Fixa', 292250, 22, 'excesso de', 1500001);"

        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '8º Escalão', 2000001, 2500000, 'Parcela Fixa', 402250, 23, 'excesso de', 2000001);"

        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '9º Escalão', 2500001, 5000000, 'Parcela Fixa', 517250, 24, 'excesso de', 2500001);"

        ' This is the only non-integer Taxa (24.50), and as a SQL literal it must use the dot
        ' decimal separator.
        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '10º Escalão', 5000001, 10000000, 'Parcela Fixa', 1117250, 24.50, 'excesso de', 5000001);"

        SQL &= "INSERT INTO TabelaIRT (AnoCivil, Escalao, LimiteDe, LimiteAte, TipoParcela, ValorParcela, Taxa, TipoExcesso, ValorExcesso) " &
                "VALUES (@Ano, '11º Escalão', 10000001, 99999999, 'Parcela Fixa', 2342250, 25, 'excesso de', 10000001);"

        ' All eleven INSERTs go in one batch string, and every statement in it shares the single
        ' Ano parameter.
        X([Shared].BdItem.Pessoal, SQL, Parameter("Ano", AnoIRT))

    End Sub
    ''' <summary>
    ''' Picks only active staff with a positive RemuneracaoTransitoria at the given Indice and
    ''' Docente value, so staff with zero or negative transitory pay are left untouched. Unlike the
    ''' Escaloes update, rows already at VencBase are still logged and rewritten.
    ''' </summary>
    Private Sub UpdateVencimentoBase(Indice As Integer, VencBase As Double, TipoDocente As String)

        Dim SQL = "SELECT PK_Pessoal, RemuneracaoTransitoria FROM Pessoal WHERE (RemuneracaoTransitoria > 0) AND (Indice = @Indice) AND (Activo <> 0) AND (Docente = @TipoDocente) "
        Dim dataT As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, Parameter("Indice", Indice), Parameter("TipoDocente", TipoDocente))
        For Each RowD As DataRow In dataT.Rows
            Dim PK As Integer = DataRows.Try(RowD, "PK_Pessoal", 0)
            Dim Remun As Double = DataRows.Try(RowD, "RemuneracaoTransitoria", 0.0)
            'LOG
            Dim Texto As String = "PK:" & PK & ", Remun:" & Remun & ""
            ' The old value is logged before the UPDATE so D_LOG keeps what gets overwritten;
            ' AnoEconomico is a fixed literal and is not derived from the data.
            SQL = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            SQL &= "VALUES (2025, @TipoLOG, @RegistoLOG, NULL, GETDATE(), @UtilizadorLOG, GETDATE(), @UtilizadorLOG)"
            ' TipoLOG embeds Indice, VencBase and TipoDocente; for 167 it reads "ATUALIZACAO VENC
            ' BASE CONTRATADOS 167 - 1714.11 (S)", with the decimal separator of the current
            ' culture.
            X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, Parameter("TipoLOG", "ATUALIZACAO VENC BASE CONTRATADOS " & Indice & " - " & VencBase & " (" & TipoDocente & ")"), Parameter("RegistoLOG", Texto), Parameter("UtilizadorLOG", Me._LogVersao))
            'Agora fazer o Update
            SQL = "UPDATE Pessoal SET RemuneracaoTransitoria = @VencBase WHERE (PK_Pessoal = @PK)"
            X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, Parameter("VencBase", VencBase), Parameter("PK", PK))
        Next

    End Sub

    ''' <summary>
    ''' The Vencimento &lt;&gt; NovoValor filter means rows already holding the new amount are
    ''' neither logged nor updated, so a rerun finds nothing to do.
    ''' </summary>
    Private Sub UpdateValoresTabelaEscaloes_D(Indice As Integer, IDCategoria As Integer, NovoValor As Double)

        Dim SQL As String
        SQL = "SELECT Escaloes.PK_Escaloes, Escaloes.Escalao, Escaloes.Indice, Escaloes.Anos, Escaloes.Vencimento "
        SQL &= "FROM Escaloes INNER JOIN "
        SQL &= "GrupoEscalao ON Escaloes.IDGrupoEscalao = GrupoEscalao.PK_GrupoEscalao "
        SQL &= "WHERE (GrupoEscalao.IDCategoria = @IDCategoria) AND (Escaloes.Indice = @Indice) AND (Escaloes.Vencimento <> @NovoValor) "
        Dim DataT = Q([Shared].BdItem.Pessoal, SQL, Parameter("IDCategoria", IDCategoria), Parameter("Indice", Indice), Parameter("NovoValor", NovoValor))
        If DataT.Rows.Count() = 0 Then Exit Sub

        For Each RowD As DataRow In DataT.Rows
            Dim PK As Integer = DataRows.Try(RowD, "PK_Escaloes", 0)
            Dim Valor As Double = DataRows.Try(RowD, "Vencimento", 0.0)

            ' Replace turns the implicitly formatted number into dot-decimal text, so under a
            ' comma-decimal culture 1714,11 is logged as 1714.11.
            Dim Texto As String = "Atualizou PK:" & PK & "; IDCategoria:" & IDCategoria & "; Indice:" & Indice & "; De:" & Replace(Valor, ",", ".") & "; Para:" & Replace(NovoValor, ",", ".") & ""
            SQL = "INSERT INTO D_LOG (AnoEconomico, TipoLOG, RegistoLOG, AnexoLOG, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
            ' The log type here is a fixed literal, unlike UpdateVencimentoBase, which builds its
            ' log type from its arguments.
            SQL &= "VALUES (2025, 'ATUALIZACAO TABELA ESCALOES D 2025', @RegistoLOG, NULL, GETDATE(), @UtilizadorLOG, GETDATE(), @UtilizadorLOG)"
            X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, Parameter("RegistoLOG", Texto), Parameter("UtilizadorLOG", Me._LogVersao))

            ' Updates by primary key alone, because the category and Indice filters were already
            ' applied in the SELECT above.
            SQL = "UPDATE Escaloes SET Vencimento = @NovoValor WHERE (PK_Escaloes = @PK) "
            X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, SQL, Parameter("NovoValor", NovoValor), Parameter("PK", PK))
        Next

    End Sub


End Class
End Namespace
