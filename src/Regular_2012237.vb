Namespace LorroTix
''' <summary>
''' Update step for the INOVARMAIS database, exposed through IUpdateBD, with the work kept in
''' ChildRun.
''' </summary>
Class Regular_2012237
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.INOVARMAIS
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Fixed constant, so CreatedOn returns the same value on every read.
            Return New Date(2015, 11, 27, 12, 24, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Passes the school key unchanged to the inherited MotherRun.
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' This step only adds the DeletedOn and DeletedBy pair to P_ProfessorSumarioPontualidade
        ' and changes no existing data.
        CriaCampo("DeletedOn", "P_ProfessorSumarioPontualidade", BDs.DataType.DATETIME, Nothing)
        ' Unlike DeletedOn, which is a datetime, DeletedBy is a 50-character varchar.
        CriaCampo("DeletedBy", "P_ProfessorSumarioPontualidade", BDs.DataType.VARCHAR_50, Nothing)
    End Sub

    Public Overrides Function Version() As String
        ' Same digits as the class name, written with a dot.
        Return "2012.237"
    End Function
End Class
End Namespace
