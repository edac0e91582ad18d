' Applies one schema and data update to the Pessoal database. Run passes control to the base
' class's MotherRun, and ChildRun holds the update body. ChildRun first looks up this step's
' version string in the Versao table and returns early if it is already there. Otherwise it adds
' the NovoPostoDeTrabalho column to PessoalTempoServico and then creates a fixed list of pay
' items, tagging each with _LogVersao. Bd and CreatedOn identify the target database and a fixed
' timestamp for this IUpdateBD step.
Imports InovarMais.Core
Imports i9.Services
Imports System.Linq
Imports InovarMais.Core.SQL
Imports LorroTix.SubSonicHelper
Imports LorroTix.Scripts
Imports LorroTix.DALPESSOAL
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.ExtensionMethods


Namespace LorroTix
Friend Class Pessoal_2013287

    Inherits PessoalHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Passed as the last argument of every CriaNovaRubricaVencimento call in ChildRun, so editing
    ''' it changes the tag on all items created here.
    ''' </summary>
    Private _LogVersao As String = "Atualização 2013.287"

#Region " Propriedades "

    ''' <summary>
    ''' Points to the same database that ChildRun queries through the Pessoal connection provider.
    ''' </summary>
    Public Overloads ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public Overloads ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            ' Returns a constant, so every call gives the same value.
            Return New DateTime(2022, 12, 27, 9, 0, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        ' This exact text is placed in the Versao lookup in ChildRun, so changing it makes the
        ' early-exit check look for a different row.
        Return "2013.287"
    End Function

#End Region

#Region " Funções "

    ''' <summary>
    ''' Entry point for IUpdateBD; pkEscola goes unchanged to MotherRun.
    ''' </summary>
    Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
   
    ''' <summary>
    ''' The steps run in a fixed order: the version check, then the new column, then the pay items.
    ''' Nothing in this method writes to Versao.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' The version is joined directly into the SQL text. GROUP BY only merges duplicate
        ' PK_Versao values, and only the number of rows returned is used.
        Dim strSql As String = "SELECT PK_Versao FROM Versao" &
                            " WHERE (Ver = '" & Version() & "')" &
                                " GROUP BY PK_Versao"
        Dim dt As DataTable = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSql, SQL.EmptyParam)

        ' Any row means this version is already recorded, so the method returns without changes.
        ' With zero rows, every step below runs.
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        '------------------------------------------------------
        '         INICIO DAS ACTUALIZAÇÕES À BASE DE DADOS
        '------------------------------------------------------

        '----------------------------------------------------------------
        '-  Novo campo NovoPostoDeTrabalho em PessoalTempoServico.
        '----------------------------------------------------------------
        CriaCampo("NovoPostoDeTrabalho", "PessoalTempoServico", "BIT NULL", "0")

        ' Teaching-staff items use D codes with 1 as the second argument and a third-argument code
        ' ending in A. Their non-teaching matches use ND codes with 0 and a code ending in B. For
        ' example, D930 with "010114 SFAA" matches ND1050 with "010114 SFAB".
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D930", 1, "010114 SFAA", "Subsídio de Férias", "Sub. Férias", 0, 0, 33, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D940", 1, "010114 SFBA", "Subsídio de Férias – Alter. Obrig. Pos. Remun.", "AOPR SF Doc.", 0, 0, 33, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D950", 1, "010114 SNAA", "Subsídio de Natal", "Sub. Natal", 0, 0, 3, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D960", 1, "010114 SNBA", "Subsídio de Natal – Alter. Obrig. Pos. Remun.", "AOPR SN Doc.", 0, 0, 3, 1, 1, 1, 1, 0, _LogVersao)
        ' These four ND items repeat D930 to D960 with the same names and numbers. Only the code,
        ' the 0 flag, the final B and the short names with NDoc differ.
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1050", 0, "010114 SFAB", "Subsídio de Férias", "Sub. Férias", 0, 0, 33, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1060", 0, "010114 SFBB", "Subsídio de Férias – Alter. Obrig. Pos. Remun.", "AOPR SF NDoc.", 0, 0, 33, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1070", 0, "010114 SNAB", "Subsídio de Natal", "Sub. Natal", 0, 0, 3, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1080", 0, "010114 SNBB", "Subsídio de Natal – Alter. Obrig. Pos. Remun.", "AOPR SN NDoc.", 0, 0, 3, 1, 1, 1, 1, 0, _LogVersao)
        ' From here the items come in pairs. The second item of each pair adds "(Anos Anteriores)"
        ' to the name, uses 1 as the sixth argument and has a code ending in 9. For example, D970
        ' uses "D0A0" with 0, and D980 uses "D0A9" with 1.
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D970", 1, "010103 D0A0", "Pessoal dos Quadros - Recrut. N. P. Trab.", "P.Q. N.P.T. Doc.", 0, 0, 1, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D980", 1, "010103 D0A9", "Pessoal dos Quadros - Recrut. N. P. Trab. (Anos Anteriores)", "P.Q. N.P.T. Doc. (AA)", 1, 0, 1, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D990", 1, "010104 D0A0", "Pessoal dos Quadros - C.I.T. - Recrut. N. P. Trab.", "C.I.T. N.P.T. Doc.", 0, 0, 1, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1000", 1, "010104 D0A9", "Pessoal dos Quadros - C.I.T. - Recrut. N. P. Trab. (Anos Anteriores)", "C.I.T. N.P.T. Doc. (AA)", 1, 0, 1, 1, 1, 1, 1, 0, _LogVersao)
        ' The Subsídio de Refeição items pass 2 as the eighth argument and zeros for the four
        ' flags after it. The other items pass 1 for those four flags.
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1010", 1, "010113 B0A0", "Subsídio de Refeição - Recrut. N. P. Trab.", "Sub. Ref. N.P.T. Doc.", 0, 0, 2, 0, 0, 0, 0, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1020", 1, "010113 B0A9", "Subsídio de Refeição - Recrut. N. P. Trab. (Anos Anteriores)", "Sub. Ref. N.P.T. Doc. (AA)", 1, 0, 2, 0, 0, 0, 0, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1030", 1, "010114 SFDA", "Subsídio de Férias – Recrut. N. P. Trab.", "Sub. Fér. N.P.T. Doc", 0, 0, 33, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1040", 1, "010114 SFG9", "Subsídio de Férias – Recrut. N. P. Trab. (Anos Anteriores)", "Sub. Fér. N.P.T. Doc (AA)", 1, 0, 33, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1050", 1, "010114 SNDA", "Subsídio de Natal – Recrut. N. P. Trab.", "Sub. Nat. N.P.T. Doc", 0, 0, 3, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("D1060", 1, "010114 SNG9", "Subsídio de Natal – Recrut. N. P. Trab. (Anos Anteriores)", "Sub. Nat. N.P.T. Doc (AA)", 1, 0, 3, 1, 1, 1, 1, 0, _LogVersao)
        ' The ND1090 to ND1180 block repeats D970 to D1060 one for one. Each code changes its A to
        ' B, and the second argument is 0.
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1090", 0, "010103 D0B0", "Pessoal dos Quadros - Recrut. N. P. Trab.", "P.Q. N.P.T. NDoc.", 0, 0, 1, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1100", 0, "010103 D0B9", "Pessoal dos Quadros - Recrut. N. P. Trab. (Anos Anteriores)", "P.Q. N.P.T. NDoc. (AA)", 1, 0, 1, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1110", 0, "010104 D0B0", "Pessoal dos Quadros - C.I.T. - Recrut. N. P. Trab.", "C.I.T. N.P.T. NDoc.", 0, 0, 1, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1120", 0, "010104 D0B9", "Pessoal dos Quadros - C.I.T. - Recrut. N. P. Trab. (Anos Anteriores)", "C.I.T. N.P.T. NDoc. (AA)", 1, 0, 1, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1130", 0, "010113 B0B0", "Subsídio de Refeição - Recrut. N. P. Trab.", "Sub. Ref. N.P.T. NDoc.", 0, 0, 2, 0, 0, 0, 0, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1140", 0, "010113 B0B9", "Subsídio de Refeição - Recrut. N. P. Trab. (Anos Anteriores)", "Sub. Ref. N.P.T. NDoc. (AA)", 1, 0, 2, 0, 0, 0, 0, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1150", 0, "010114 SFDB", "Subsídio de Férias – Recrut. N. P. Trab.", "Sub. Fér. N.P.T. NDoc.", 0, 0, 33, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1160", 0, "010114 SFH9", "Subsídio de Férias – Recrut. N. P. Trab. (Anos Anteriores)", "Sub. Fér. N.P.T. NDoc. (AA)", 1, 0, 33, 1, 1, 1, 1, 0, _LogVersao)
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1170", 0, "010114 SNDB", "Subsídio de Natal – Recrut. N. P. Trab.", "Sub. Nat. N.P.T. NDoc", 0, 0, 3, 1, 1, 1, 1, 0, _LogVersao)
        ' This is the last item created. After it the method ends with no further steps.
        ActualizacoesFuncoes.CriaNovaRubricaVencimento("ND1180", 0, "010114 SNH9", "Subsídio de Natal – Recrut. N. P. Trab. (Anos Anteriores)", "Sub. Nat. N.P.T. NDoc (AA)", 1, 0, 3, 1, 1, 1, 1, 0, _LogVersao)
    End Sub

#End Region

End Class
End Namespace
