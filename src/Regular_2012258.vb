' Adds an integer column FK_ProfessorSubDirectorTurma to table M_Turma through the inherited
' CriaCampo helper, passing Nothing as the last argument.
Namespace LorroTix
Class Regular_2012258
    Inherits RegularHelper
    Implements IUpdateBD


    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("FK_ProfessorSubDirectorTurma", "M_Turma", BDs.DataType.INT, Nothing)
    End Sub


    Public Overrides Function Version() As String
        Return "2012.258"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Forwards pkEscola to the inherited MotherRun; ChildRun ignores it.
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' The type is written fully qualified because this file has no Imports line.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Galmelio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 10, 6, 12, 24, 0)
        End Get
    End Property
End Class
End Namespace
