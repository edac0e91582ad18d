' Adds two settings columns for birthday emails to the Config table in the Pessoal database for
' version 2013.255, unless Versao already records this version.
Imports System.Data.SqlClient
Imports InovarMais.Core

Namespace LorroTix
    Friend Class Pessoal_2013255
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.255"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 2, 9, 14, 15, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.255"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim query = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            ' Same already-applied guard as the other updates: a Versao row for this version skips
            ' both column additions.
            If dt.Rows.Count > 0 Then Exit Sub

            ' The fourth argument is SQL literal text, 0 for the BIT column and a quoted empty
            ' string for the VARCHAR one, which is why it carries doubled single quotes.
            CriaCampo("EmailAniversarioConfigHora", "Config", "BIT NULL", "0")
            CriaCampo("EmailAniversarioHoraEnvio", "Config", "VARCHAR(10) NULL", "''")

        End Sub
    End Class
End Namespace
