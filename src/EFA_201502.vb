' Adds UsaSSL as BIT and Porta as VARCHAR(50) to EFA_ConfiguracaoDiversos through CriaCampo; the
' class identifies itself as update 2015.002 for the EFA database.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201502
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 6, 30, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("UsaSSL", "EFA_ConfiguracaoDiversos", "BIT", Nothing)
        ' Porta is stored as text, so any code that uses it as a number has to parse it.
        CriaCampo("Porta", "EFA_ConfiguracaoDiversos", "VARCHAR(50)", Nothing)
    End Sub
    Public Overrides Function Version() As String
        Return "2015.002"
    End Function
End Class
End Namespace
