' Renames four values of the Proveniencia field in stored candidatura data. Each rename is applied
' twice: as a text replacement inside the JSON of CandidaturaStructure, and as a row update in
' CandidaturaStrings restricted to MemberPath 'Proveniencia'. Only the existence of
' CandidaturaStructure is checked before both tables are touched.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016009

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 06, 23, 16, 00, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2016.009"
    End Function

    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim comando As String

        If VerificaExisteTabela("CandidaturaStructure", "") Then

            comando = "update CandidaturaStructure set json = replace(json, '""Proveniencia"":""Sem proveniência"",', '""Proveniencia"":""Proveniência desconhecida"",')"
            SQL.X(bd, comando, SQL.EmptyParam)
            ' This is an exact equality test on Value, so rows already holding the new text stay
            ' as they are.
            comando = "update CandidaturaStrings set Value = 'Proveniência desconhecida' where MemberPath = 'Proveniencia' and Value = 'Sem proveniência'"
            SQL.X(bd, comando, SQL.EmptyParam)

            comando = "update CandidaturaStructure set json = replace(json, '""Proveniencia"":""Fora do Concelho"",', '""Proveniencia"":""Fora do concelho"",')"
            SQL.X(bd, comando, SQL.EmptyParam)
            comando = "update CandidaturaStrings set Value = 'Fora do concelho' where MemberPath = 'Proveniencia' and Value = 'Fora do Concelho'"
            SQL.X(bd, comando, SQL.EmptyParam)

            ' The JSON pattern ends with the closing quote and comma, so "Ensino privado" does not
            ' match inside the new "Ensino privado do concelho". A rerun therefore cannot append
            ' the suffix twice.
            comando = "update CandidaturaStructure set json = replace(json, '""Proveniencia"":""Ensino privado"",', '""Proveniencia"":""Ensino privado do concelho"",')"
            SQL.X(bd, comando, SQL.EmptyParam)
            comando = "update CandidaturaStrings set Value = 'Ensino privado do concelho' where MemberPath = 'Proveniencia' and Value = 'Ensino privado'"
            SQL.X(bd, comando, SQL.EmptyParam)

            ' The last value follows the same pattern. The four renames are independent, because
            ' no new text equals another rename's old text.
            comando = "update CandidaturaStructure set json = replace(json, '""Proveniencia"":""Ensino Público"",', '""Proveniencia"":""Ensino público do concelho"",')"
            SQL.X(bd, comando, SQL.EmptyParam)
            comando = "update CandidaturaStrings set Value = 'Ensino público do concelho' where MemberPath = 'Proveniencia' and Value = 'Ensino Público'"
            SQL.X(bd, comando, SQL.EmptyParam)


        End If


    End Sub
End Class
End Namespace
