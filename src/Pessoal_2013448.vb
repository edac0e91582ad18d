' Adds one absence type to the Pessoal database as a one-time update, along with its
' salary-deduction, service-time and AIRC link records. Run hands control to the inherited
' MotherRun. ChildRun first checks the Versao table for this version and returns early if it is
' present. For each tuple, it creates the absence, reads its key back, and writes the three
' dependent records only when that key is nonzero.
Imports InovarMais.Core

Namespace LorroTix

    Friend Class Pessoal_2013448
        Inherits PessoalHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Passed to each dependent-record call as the log tag for rows this update writes.
        ''' </summary>
        Private _LogVersao As String = "Atualização 2013.448"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return #2/18/2026 10:05:00 AM#
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.448"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' VERIFICAR VERSAO 
            Dim SQL As String =
            "SELECT PK_Versao " &
            "FROM Versao " &
            "WHERE (Ver = @Version) " &
            "GROUP BY PK_Versao"
            ' Any row matching this version means the update already ran, so nothing is added
            ' again.
            Dim dt As DataTable = Q([Shared].BdItem.Pessoal, SQL, Parameter(NameOf(Version), Version))
            If dt.Rows.Count > 0 Then Exit Sub

            ' Items 1 to 3 create and look up the absence, and items 4 and 5 go to the AIRC link.
            Dim faltas = New List(Of Tuple(Of Integer, String, String, String, String))

            faltas.Add(Tuple.Create(68, "F145", "ASSISTÊNCIA FAMILIARES - EM PRESTAÇÃO", "000", "000"))


            For Each f In faltas

                DALPESSOAL.ActualizacoesFuncoes.CriaNovaFalta(f.Item1, f.Item2, f.Item3)

                ' The lookup matches on items 1 and 3, not the short code.
                Dim PkFalta As Integer = DALPESSOAL.ActualizacoesFuncoes.GetPKFalta(f.Item1, f.Item3)

                If PkFalta <> 0 Then

                    'Cria  faltas desconta vencimento
                    DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamVencimento(PkFalta, 1, 0, 0, 0, 0, 1, 1, 0, 0, 0, 0, 1, 6, 0, 0, 0, _LogVersao)

                    'Cria  faltas desconta tempo de servico
                    DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoFaltasDescontamTempoServico(PkFalta, 0, 0, 0, 0, 0, 0, 0, _LogVersao)

                    'Cria  ligacao AIRC
                    DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoLigacaoFaltasAIRC(PkFalta, f.Item4, f.Item5, _LogVersao)
                End If

            Next

        End Sub


    End Class
End Namespace
