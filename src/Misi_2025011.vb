' GEST update 2025.011 adds two units under one course reference. The shared reference code,
' course code, course name, reference name and level sit in locals, so both CriaUFCD calls pass
' identical values.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2025011
    Inherits MisiHelper
    Implements IUpdateBD


    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.GEST
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.011"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2025, 10, 28, 14, 10, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The reference code starts with the course code: 212362 begins with 212, the same pattern
        ' as 481038 and 481 in other updates.
        Dim codigoReferencia As String = "212362"
        Dim codigoCurso As String = "212"
        Dim curso As String = "Artes do Espetáculo"
        Dim referencia As String = "Técnico/a de Produção e Tecnologias da Música"
        Dim nivel As Integer = 4

        CriaUFCD("9871", "Projeto musical", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)
        CriaUFCD("9861", "Criação musical", 50, codigoReferencia, codigoCurso, curso, referencia, nivel)

    End Sub


End Class
End Namespace
