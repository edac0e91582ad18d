Imports System.Data.SqlClient
Imports InovarMais.Core


Namespace LorroTix
    ''' <summary>
    ''' Sets the working-days flag of absence 54 to 1, after step 2013.249 set it to 0. There is no
    ''' NC exclusion, so every database is changed.
    ''' </summary>
    Friend Class Pessoal_2013252
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.252"

        ''' <summary>
        ''' Targets the Pessoal database, the same one ChildRun reads Versao from.
        ''' </summary>
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 1, 28, 13, 0, 0)
            End Get
        End Property


        ''' <summary>
        ''' Used as the Versao lookup key in ChildRun, so it must match the Ver value stored for
        ''' this step.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.252"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Delegates to MotherRun in PessoalHelper, whose override point ChildRun holds this
            ' step's update.
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' With Version() returning "2013.252", the query becomes Ver = '2013.252'.
            Dim query = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            ' Any Versao row for this version stops the step, so the flag update runs only while
            ' that version is unrecorded.
            If dt.Rows.Count > 0 Then Exit Sub


            ' The guard checks only Versao, not the flag's current value, so 1 is written whatever
            ' value absence 54 holds.
            Call LorroTix.DALPESSOAL.ActualizacoesFuncoes.UpdateFaltaDiasUteis(54, 1)

        End Sub
    End Class
End Namespace
