' Adds a nullable BIT column TrabEstudante to M_Matricula through CriaCampo and sets no default
' value. CreatedOn returns the same timestamp as 2016.003, and Version 2016.004 is what separates
' the two.
Imports InovarMais.Core
Namespace LorroTix
Friend Class EFA_201604
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 10, 10, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Unlike ExportarMISI in 2015.003, no UPDATE follows, so rows that existed before the
        ' column was added hold null.
        CriaCampo("TrabEstudante", "M_Matricula", "BIT NULL", Nothing)
    End Sub
    Public Overrides Function Version() As String
        Return "2016.004"
    End Function
End Class
End Namespace
