' Creates the D_Log table in the EFA database with three text columns. Each column's type clause
' is the description attached to a BDs.DataType value, read through the GetDescription extension.
' Unlike the 2013.003 and 2013.004 steps, ChildRun calls CriaTabela without first checking whether
' the table exists.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Namespace LorroTix
Friend Class EFA_201308
    Inherits EFAHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Dim dic As New Dictionary(Of String, String)

        ' GetDescription comes from the InovarMais.Core.Extensions import; Descricao takes the
        ' VARCHAR_8000 description, while IP and Tipo take VARCHAR_255.
        dic("Descricao") = BDs.DataType.VARCHAR_8000.GetDescription
        dic("IP") = BDs.DataType.VARCHAR_255.GetDescription
        dic("Tipo") = BDs.DataType.VARCHAR_255.GetDescription

        EFAHelper.CriaTabela("D_Log", dic, "")
    End Sub
    Public Overrides Function Version() As String
        Return "2013.008"
    End Function
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.EFA
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 20, 16, 3, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub
End Class
End Namespace
