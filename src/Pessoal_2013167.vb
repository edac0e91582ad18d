' Adds an AlteracaoManual BIT NULL column, with "0" as its default argument, to each of six import
' value tables in the Pessoal database. These are the ADM, ADSE, CGA, SS, bank and IRS file
' tables. Run passes through MotherRun. ChildRun skips everything once Versao records Version().
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL

Namespace LorroTix
Friend Class Pessoal_2013167 : Inherits PessoalHelper : Implements IUpdateBD
    Private _LogVersao As String = "Atualização 2013.167"

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 9, 25, 18, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2013.167"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sql As String = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Me.Version & "') GROUP BY PK_Versao"
        Dim ds As DataTable = Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, [EmptyParam])

        ' A non-empty result means the columns were added by an earlier run, so none of the six
        ' calls is made.
        If ds.Rows.Count > 0 Then Return

        ' Novo Campos Alteração manual de valores para tabelas de importação 
        Me.CriaCampo("AlteracaoManual", "FicheiroADMValores", "BIT NULL", "0")
        ' Every table gets the same column name, type and default argument as FicheiroADMValores
        ' above.
        Me.CriaCampo("AlteracaoManual", "FicheiroADSEValores", "BIT NULL", "0")
        Me.CriaCampo("AlteracaoManual", "FicheiroCGAValores", "BIT NULL", "0")
        Me.CriaCampo("AlteracaoManual", "FicheiroSSValores", "BIT NULL", "0")
        Me.CriaCampo("AlteracaoManual", "FicheiroBancoValores", "BIT NULL", "0")
        Me.CriaCampo("AlteracaoManual", "FicheiroIRSValores", "BIT NULL", "0")

    End Sub

End Class
End Namespace
