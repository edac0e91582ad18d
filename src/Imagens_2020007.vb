' Calls AlterarSchema on the File, FileRelation and PedidosConsulta tables of the Imagens database
' inside one Try block. Run passes pkEscola to the inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2020007
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 4, 16, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.007"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Try
            ' Alterar Tamanho de Todos os campos String...
            ' File, FileRelation e PedidosConsultas
            AlterarSchema("[File]")
            ' An exception in any call jumps to the empty Catch, so the remaining tables are not
            ' processed and ChildRun still returns normally. File is passed in brackets, as
            ' [File].
            AlterarSchema("FileRelation")
            AlterarSchema("PedidosConsulta")
        Catch ex As Exception

        End Try
    End Sub


End Class
End Namespace
