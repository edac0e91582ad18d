' An Inovar update step of the same shape as its siblings: Run hands pkEscola to MotherRun, and
' ChildRun passes one SQL statement that renames cursos_ufcd rows.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Namespace LorroTix
Class Misi_2021004
    Inherits MisiHelper
    Implements IUpdateBD
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2021.004"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 4, 30, 15, 0, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The statement sets ufcd only where codigoufcd equals the text '0704', so the leading
        ' zero must stay inside the quotes; if no row has that code, the update changes nothing.
        X(BdItem.Inovar, "update cursos_ufcd set ufcd = 'Atendimento - Técnicas de Comunicação' where codigoufcd = '0704'", EmptyParam)
    End Sub
End Class
End Namespace
