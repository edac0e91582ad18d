' Deletes rows from the Ficheiros table of the Imagens database whose ID begins with the literal
' prefix kstk#. Run passes pkEscola to the inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Namespace LorroTix
Friend Class Imagens_2020005
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 9, 17, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.005"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Try
            ' In LIKE, % matches any trailing text. Any exception from the delete is caught and
            ' dropped, so ChildRun returns normally even when the statement fails.
            SQL.X(BdItem.Imagens, "delete Ficheiros where ID like 'kstk#%'", SQL.EmptyParam)
        Catch ex As Exception

        End Try
    End Sub

End Class
End Namespace
