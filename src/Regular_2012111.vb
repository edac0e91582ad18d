' Registers four disciplines and then four official curricula, adding each curriculum's discipline
' entries only when its CriaCurriculoOficial call returns True. Run forwards the school key to the
' inherited MotherRun, and ChildRun holds this update's own steps. The disciplines 526 to 529 are
' created first because the curriculum blocks below refer to them.
Namespace LorroTix
Class Regular_2012111
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Constant INOVARMAIS database item reported through IUpdateBD.Bd; it does not depend on the
    ''' school key.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.INOVARMAIS
        End Get
    End Property
    ''' <summary>
    ''' Fixed timestamp returned on every read, so it identifies this update rather than the moment
    ''' it runs.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 08, 27, 17, 40, 0)
        End Get
    End Property
    ''' <summary>
    ''' Entry point required by IUpdateBD; it only passes the school key on to the inherited
    ''' MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' pkEscola is not read here, and every key and value below is a literal, so the same rows are
    ''' requested for any school.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The first argument is the key that later entries pass as their second argument, so 526
        ' appears in the block for curriculum 370.
        CriaDisciplina(526, "Expressão Musical", "E.M.", "EM", 1, True)
        CriaDisciplina(527, "Projeto Formativo", "P.F.", "PF", 1, True)
        CriaDisciplina(528, "Ciências Sociais e Humanas", "C.S.H.", "CSH", 1, True)
        CriaDisciplina(529, "Ciências Humanas e Sociais", "C.H.S.", "CHS", 1, True)

        ' The fifth argument, 370, is the key that each entry in this block repeats as its first
        ' argument; a False result skips the whole block.
        If CriaCurriculoOficial("Programa Oportunidade I", "Portaria nº60/2013", 6, 5, 370, True, 0, 0) Then
            CriaMatrizEDistribuicaoCurricular(370, 168, 0, "", "", 6, {5.5}, 5)
            CriaMatrizEDistribuicaoCurricular(370, 5, 0, "", "", 6, {5.5}, 5)
            CriaMatrizEDistribuicaoCurricular(370, 38, 0, "", "", 3, {3}, 5)
            ' Disciplines 13 to 16 are the only entries in each block with 21 as the third
            ' argument, and the rest pass 0.
            CriaMatrizEDistribuicaoCurricular(370, 13, 21, "", "", 1, {1}, 5)
            CriaMatrizEDistribuicaoCurricular(370, 14, 21, "", "", 1, {1}, 5)
            CriaMatrizEDistribuicaoCurricular(370, 15, 21, "", "", 1, {1}, 5)
            CriaMatrizEDistribuicaoCurricular(370, 16, 21, "", "", 1, {1}, 5)
            CriaMatrizEDistribuicaoCurricular(370, 526, 0, "", "", 1, {1}, 5)
            CriaMatrizEDistribuicaoCurricular(370, 8, 0, "", "", 3, {2.5}, 5)
            CriaMatrizEDistribuicaoCurricular(370, 40, 0, "", "", 1, {1}, 5)
            CriaMatrizEDistribuicaoCurricular(370, 527, 0, "", "", 3, {3}, 5)
        End If

        ' Same pattern with key 371; 43, 31 and 19 appear only in this block, and 38, 8 and 526
        ' only in the block above.
        If CriaCurriculoOficial("Programa Oportunidade II", "Portaria nº60/2013", 11, 5, 371, True, 0, 0) Then
            CriaMatrizEDistribuicaoCurricular(371, 168, 0, "", "", 3, {2.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 5, 0, "", "", 3, {2.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 43, 0, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 31, 0, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 13, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 14, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 15, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 16, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 19, 0, "", "", 1, {1}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 20, 0, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 40, 0, "", "", 1, {0.5}, 5)
            CriaMatrizEDistribuicaoCurricular(371, 527, 0, "", "", 3, {2.5}, 5)
        End If

        ' Key 372 uses discipline 528, and the next block uses 529 in the same place.
        If CriaCurriculoOficial("Programa Oportunidade III", "Portaria nº60/2013", 12, 5, 372, True, 0, 0) Then
            CriaMatrizEDistribuicaoCurricular(372, 168, 0, "", "", 3, {2.5}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 5, 0, "", "", 3, {2.5}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 42, 0, "", "", 2, {2}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 13, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 14, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 15, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 16, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 528, 0, "", "", 2, {2}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 20, 0, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 40, 0, "", "", 1, {0.5}, 5)
            CriaMatrizEDistribuicaoCurricular(372, 527, 0, "", "", 3, {2.5}, 5)
        End If

        ' Key 373 follows the 372 list with 529 in place of 528, and its values also differ on 42,
        ' now {1.5}, and on 527, now 4 and {3.5}.
        If CriaCurriculoOficial("Programa Oportunidade Profissionalizante", "Portaria nº60/2013", 13, 5, 373, True, 0, 0) Then
            CriaMatrizEDistribuicaoCurricular(373, 168, 0, "", "", 3, {2.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 5, 0, "", "", 3, {2.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 42, 0, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 13, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 14, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 15, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 16, 21, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 529, 0, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 20, 0, "", "", 2, {1.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 40, 0, "", "", 1, {0.5}, 5)
            CriaMatrizEDistribuicaoCurricular(373, 527, 0, "", "", 4, {3.5}, 5)
        End If

    End Sub

    ''' <summary>
    ''' Version string matching the digits in the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.111"
    End Function
End Class
End Namespace
