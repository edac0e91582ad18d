' Links absences already exported to the municipality with the export log entry that covered them,
' for version 2013.253 of the Pessoal database. ChildRun adds the FK_MunicipioExpFaltasLOG column
' to FaltasFuncionarios, reads every MunicipioExpFaltasLOG entry and, when there are any, loads
' the staff flagged for municipal export. Each entry's file name yields a start date and an end
' date. Absences of the flagged staff within that range get the entry's primary key.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
    Friend Class Pessoal_2013253
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.253"

        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2022, 2, 1, 11, 30, 0)
            End Get
        End Property


        Public Overrides Function Version() As String
            Return "2013.253"
        End Function

        Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            Me.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Dim query = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
            Dim dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            If dt.Rows.Count > 0 Then Exit Sub

            ' The column must exist before the UPDATE below writes to it.
            CriaCampo("FK_MunicipioExpFaltasLOG", "FaltasFuncionarios", "INT NULL", "0")

            'ATULIZAR LOG
            query = "SELECT PK_MunicipioExpFaltaLog, NomeFicheiro FROM MunicipioExpFaltasLOG "
            dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
            Dim listPessoalCombinadaMunicipio As New List(Of Integer)
            ' The staff list is loaded only when there is a log entry to process; otherwise it
            ' stays empty and the loop has no rows.
            If dt.Rows.Count > 0 Then
                'Pessoal Combinada Municipio
                query = "select pk_pessoal from pessoal where isnull(exportarparamunicipio,0) <> 0"
                Dim dtCod = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
                listPessoalCombinadaMunicipio = CType(dtCod.Distinct("pk_pessoal"), IEnumerable(Of Integer)).ToList
            End If

            For Each item As DataRow In dt.Rows
                Dim nomeFicheiro As String = item.Try("NomeFicheiro", "")
                ' Names are expected as underscore-separated parts, with the start date third and
                ' the end date fourth, each written as day-month-year with hyphens. Names with
                ' fewer than four parts are skipped.
                Dim nF = Split(nomeFicheiro, "_")
                If nF.Length >= 4 Then
                    Dim dateInicio = Split(nF(2), "-")
                    ' A non-numeric date part makes CInt throw, and an out-of-range day or month
                    ' makes the Date constructor throw, which ends the update.
                    Dim dateF = New Date(CInt(dateInicio(2)), CInt(dateInicio(1)), CInt(dateInicio(0)))

                    ' Left keeps only the first 10 characters, a dd-MM-yyyy date, and drops
                    ' whatever follows it in that part.
                    Dim dateFimT = Split(Left(nF(3), 10), "-")
                    Dim dateFim = New Date(CInt(dateFimT(2)), CInt(dateFimT(1)), CInt(dateFimT(0)))

                    ' BETWEEN is inclusive, so absences on the start and end dates are both
                    ' linked. Where ranges overlap, an entry later in the loop overwrites an
                    ' earlier link.
                    query = "UPDATE FaltasFuncionarios SET FK_MunicipioExpFaltasLOG = " & item.Try("PK_MunicipioExpFaltaLog", 0) &
                         " WHERE (ID_Funcionario IN " & BuildIN(listPessoalCombinadaMunicipio, "-1") & ") AND (Data_Falta BETWEEN '" & dateF.ToSqlDate & "' AND '" & dateFim.ToSqlDate & "') "
                    SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, strSQL:=query, p:=SQL.EmptyParam)
                End If
            Next

        End Sub
    End Class
End Namespace
