Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Database update step exposed through IUpdateBD, whose schema change lives in ChildRun.
''' </summary>
Friend Class Regular_2012131
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Adds a binary IMAGE column, MatriculaSerialize, to M_AlunoFaltasNotasApagadas for
        ' serialized enrolment data.
        CriaCampo("MatriculaSerialize", "M_AlunoFaltasNotasApagadas", BDs.DataType.IMAGE, Nothing)
    End Sub

    Public Overrides Function Version() As String
        ' The version string matches the numeric suffix of the class name.
        Return "2012.131"
    End Function

    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            ' Reports BDs.BDEscolaID to IUpdateBD callers as the database this update belongs to.
            Return BDs.BDEscolaID
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A fixed timestamp rather than the current time, so every call returns the same
            ' value.
            Return New Date(2013, 11, 27, 19, 57, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' The IUpdateBD entry point passes pkEscola unchanged to the inherited MotherRun instead
        ' of calling ChildRun directly.
        MotherRun(pkEscola)

    End Sub

End Class
End Namespace
