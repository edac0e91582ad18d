' Calls AlterarSchema on the File table of the Imagens database. Run passes pkEscola to the
' inherited MotherRun, and the ChildRun override wraps the call in a Try block.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2020008
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 4, 30, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.008"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Here the table name is passed without brackets. Any exception is caught and discarded,
        ' so a failure still leaves ChildRun returning normally.
        Try
            ' Alterar Tamanho de Todos os campos String...
            AlterarSchema("File")
        Catch ex As Exception

        End Try
    End Sub


End Class
End Namespace
