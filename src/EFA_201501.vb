' Adds three configuration columns to EFA_ConfiguracaoDiversos through the inherited CriaCampo
' helper: GrelhaHoraria as VARCHAR(8000), UsaGrelha as BIT and NumMimutosPorTempo as INT, which
' together make up update 2015.001.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201501
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2015, 1, 30, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("GrelhaHoraria", "EFA_ConfiguracaoDiversos", "VARCHAR(8000) NULL", Nothing)
        ' Unlike its two neighbours, UsaGrelha is declared BIT with no NULL clause, so its
        ' nullability is left to the database default.
        CriaCampo("UsaGrelha", "EFA_ConfiguracaoDiversos", "BIT", Nothing)
        CriaCampo("NumMimutosPorTempo", "EFA_ConfiguracaoDiversos", "INT NULL", Nothing)
    End Sub
    Public Overrides Function Version() As String
        Return "2015.001"
    End Function
End Class
End Namespace
