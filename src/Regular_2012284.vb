Imports InovarMais.Core

Namespace LorroTix
Friend Class Regular_2012284
    Inherits LorroTix.RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The step always reports BdItem.Secundario as its target; nothing here depends on pkEscola or
    ''' other state.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Secundario
        End Get
    End Property
    ''' <summary>
    ''' A new Date with fixed literal parts is built on every read, so callers always get the same
    ''' value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 9, 25, 17, 30, 0)
        End Get
    End Property
    ''' <summary>
    ''' Run does no work itself and passes pkEscola unchanged to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    ''' <summary>
    ''' ChildRun ignores pkEscola; its only action uses literal values.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Only subject 1009 is created. No curriculum row in this step refers to it.
        CriaDisciplina(1009, "Inglês (CC)", "Ing. (CC)", "I (CC)", 1, True)

    End Sub
    ''' <summary>
    ''' The returned text matches the numeric suffix of the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2012.284"
    End Function
End Class
End Namespace
