Imports System.Data.SqlClient
Imports InovarMais.Core


Namespace LorroTix
    ''' <summary>
    ''' Adds bank code 3250 to BP_Bancos. There is no NC exclusion, so every database gets it, and
    ''' the version check is the only guard shown.
    ''' </summary>
    Friend Class Pessoal_2013251
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.251"

        ''' <summary>
        ''' Tells the IUpdateBD runner that this step targets the Pessoal database, which is also
        ''' the connection ChildRun queries.
        ''' </summary>
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 1, 17, 14, 15, 0)
            End Get
        End Property


        ''' <summary>
        ''' This string is the key ChildRun looks up in the Versao table, so it must equal the Ver
        ''' value recorded for this step.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2013.251"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Hands control to MotherRun in PessoalHelper; the step's own work lives in the
            ' ChildRun override.
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Version() is concatenated into the SQL text, so the filter reads Ver = '2013.251';
            ' GROUP BY collapses duplicate Versao rows into one per PK_Versao.
            Dim query = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            ' One or more rows means this version is already recorded, so the step returns before
            ' touching BP_Bancos; only zero rows lets the insert run.
            If dt.Rows.Count > 0 Then Exit Sub

            'BP_Bancos
            Call LorroTix.DALPESSOAL.ActualizacoesFuncoes.CriaNovoRegistoBP_Bancos("3250", "REVOLUT Bank")

        End Sub
    End Class
End Namespace
