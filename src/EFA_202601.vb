Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
' ==========================================+
' 2026.001
Class EFA_202601
    Inherits EFAHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Ties this update to the EFA database item through the IUpdateBD contract.
    ''' </summary>
    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.EFA
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Built from constant parts on each read, so every call returns an equal value.
            Return New DateTime(2026, 2, 20, 18, 0, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Passes the school key on to MotherRun from the base class.
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Overrides a base class member; neither call below uses pkEscola.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Both CodReferencial columns get the same width. VARCHAR stores only characters in the
        ' database code page.
        AlterarTamanhoCampoNaTabela("EFA_Turma", "CodReferencial", "VARCHAR(500)")
        ' Same column and type text as the call above, but on a second table.
        AlterarTamanhoCampoNaTabela("EFA_Matricula", "CodReferencial", "VARCHAR(500)")

    End Sub

    Public Overrides Function Version() As String
        ' Matches the label in the comment above the class.
        Return "2026.001"
    End Function
End Class
End Namespace
