Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
Friend Class Pessoal_2013205
    Inherits PessoalHelper
    Implements IUpdateBD

    Private _LogVersao As String = "Atualização 2013.205"

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 11, 4, 17, 0, 0)
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2013.205"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Adds NumeroBeneficiarioSistSaude to Pessoal as a nullable VARCHAR(50). A value longer than
    ''' 50 characters will not fit.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim sqlText As String

        sqlText = "SELECT PK_Versao FROM Versao " &
              "WHERE (Ver = '" & Version() & "') " &
              "GROUP BY PK_Versao"


        Dim dt As DataTable
        dt = SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sqlText, SQL.EmptyParam)

        ' If Versao already holds this version, the step returns and the column is not added a
        ' second time.
        If dt.Rows.Count > 0 Then
            Exit Sub
        End If

        ' crio uma coluna para colocar o Nº de benificiário da Ad-Se
        ' "adicionar na tabela de dados de pessoal no tab situação uma coluna"
        ' DADOS DE DESCONTOS - > NúmerosDescontos 
        ' " NUMERO_BENEFICIÁRIO_SIST_SAUDE " , 50 caracteres (varchar 50)

        CriaCampo("NumeroBeneficiarioSistSaude", "Pessoal", "VARCHAR(50) NULL", "''")

    End Sub

End Class
End Namespace
