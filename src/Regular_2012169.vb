' Update step 2012.169 for the Inovar database, made of a single data update with no schema
' change. Version, Bd and CreatedOn identify the step, and Run delegates to MotherRun.
Imports Inovarmais.Core.SQL
Imports Inovarmais.Core.Shared

Namespace LorroTix
Friend Class Regular_2012169
    Inherits RegularHelper

    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Sets MigrouTurmaParaNovoAno to 0 on every M_Turma row of AnoLectivo 2014 and stamps
        ' ModifiedBy from By() through @by; the empty array adds no further parameters.
        X(BdItem.Inovar, "update M_Turma set MigrouTurmaParaNovoAno = 0, ModifiedBy = @by, ModifiedOn = GETDATE() where AnoLectivo = 2014", New SqlClient.SqlParameter("@by", Me.By()), New SqlClient.SqlParameter() {})
    End Sub

    Public Overrides Function Version() As String
        Return "2012.169"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return #7/17/2014 10:30 AM#
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class
End Namespace
