Namespace LorroTix
Friend Class Pessoal_2013123
    Inherits PessoalHelper
    Implements IUpdateBD
    ''' <summary>
    ''' Unlike in the neighbouring updates, the log tag here is a constant, so it cannot be
    ''' reassigned at run time. It is passed as the last argument of every CriaNovaRubricaVencimento
    ''' call below.
    ''' </summary>
    Private Const _LogVersao As String = "Atualizacao 2013.123"

#Region "[Classe]"

#End Region

#Region "[Sobreposto]"
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 2, 23, 23, 50, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim dt As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        ' Once Versao lists this version, neither the table nor the rubrics are created again.
        If dt.Rows.Count > 0 Then
            Return
        End If

        ' Each key becomes a nullable column of the given SQL type. The primary key column is
        ' named in the CriaTabela call instead of appearing in the map.
        Dim params As New Dictionary(Of String, String)
        params.Clear()
        params("FK_Escola") = "INT NULL"
        params("FK_Pessoal") = "INT NULL"
        params("IndiceAtual") = "INT NULL"
        params("VencimentoBaseAtual") = "FLOAT NULL"
        params("DataEscalaoAtual") = "DATETIME NULL"
        params("IndiceNovo") = "INT NULL"
        params("VencimentoBaseNovo") = "FLOAT NULL"
        params("DataEscalaoNovo") = "DATETIME NULL"
        ' Three separate FLOAT value columns follow the current and new groups of index, base
        ' salary and step date.
        params("ValorJaneiro") = "FLOAT NULL"
        params("ValorSetembro") = "FLOAT NULL"
        params("ValorMaio") = "FLOAT NULL"

        ' CriaTabela receives the column map together with the name of the key column.
        CriaTabela("PessoalProgressaoCarreira", params, "PK_PessoalProgressaoCarreira")


        'D850 Alterações Obrigatórias de Posicionamento Remuneratório. 010103 B0A0
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D850", 1, "010103 B0A0", "Alterações Obrigatórias de Posicionamento Remuneratório", "AOPR Doc.", 0, 0, 21, 0, 0, 0, 0, 0, _LogVersao)
        ' Each discount call looks up the rubric key by code, so it must follow the creation of
        ' that code. The same create-then-configure pattern repeats for all eight rubrics.
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("D850"))

        'D860 Alterações Obrigatórias de Posicionamento Remuneratório (Anos Anteriores). 010103 B0A9
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D860", 1, "010103 B0A9", "Alterações Obrigatórias de Posicionamento Remuneratório (Anos Anteriores)", "AOPR Doc. (AA)", 0, 0, 21, 0, 0, 0, 0, 0, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("D860"))

        'D870 Alterações Obrigatórias de Posicionamento Remuneratório. 010104 B0A0
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D870", 1, "010104 B0A0", "Alterações Obrigatórias de Posicionamento Remuneratório", "AOPR Doc.", 0, 0, 21, 0, 0, 0, 0, 0, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("D870"))

        'D880 Alterações Obrigatórias de Posicionamento Remuneratório (Anos Anteriores). 010104 B0A9
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D880", 1, "010104 B0A9", "Alterações Obrigatórias de Posicionamento Remuneratório (Anos Anteriores)", "AOPR Doc. (AA)", 0, 0, 21, 0, 0, 0, 0, 0, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("D880"))

        'D890 Alterações Obrigatórias de Posicionamento Remuneratório (SN). 010114 SNCA
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D890", 1, "010114 SNCA", "Alterações Obrigatórias de Posicionamento Remuneratório (SN)", "AOPR SN Doc.", 0, 0, 33, 0, 0, 0, 0, 0, _LogVersao)
        ' D890 and D900 pass 33 as the eighth argument, where D850 to D880 pass 21, and they carry
        ' SN or SF variants in their classification and short names.
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("D890"))

        'D900 Alterações Obrigatórias de Posicionamento Remuneratório (SF). 010114 SFCA
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("D900", 1, "010114 SFCA", "Alterações Obrigatórias de Posicionamento Remuneratório (SF)", "AOPR SF Doc.", 0, 0, 33, 0, 0, 0, 0, 0, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("D900"))

        'ND1010 Alterações Obrigatórias de Posicionamento Remuneratório (SN). 010114 SNCB
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1010", 0, "010114 SNCB", "Alterações Obrigatórias de Posicionamento Remuneratório (SN)", "AOPR SN NDoc.", 0, 0, 33, 0, 0, 0, 0, 0, _LogVersao)
        ' ND1010 and ND1020 mirror D890 and D900 but pass 0 as the second argument and use NDoc.
        ' short names.
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("ND1010"))

        'ND1020 Alterações Obrigatórias de Posicionamento Remuneratório (SF). 010114 SFCB
        DALPESSOAL.ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1020", 0, "010114 SFCB", "Alterações Obrigatórias de Posicionamento Remuneratório (SF)", "AOPR SF NDoc.", 0, 0, 33, 0, 0, 0, 0, 0, _LogVersao)
        DALPESSOAL.ActualizacoesFuncoes.ColocaDescontosNasRubricas(1, 1, 1, 1, DALPESSOAL.ActualizacoesFuncoes.GetPKRubrica("ND1020"))

    End Sub

    Overrides Function Version() As String
        Return "2013.123"
    End Function
#End Region

End Class
End Namespace
