Imports InovarMais

Namespace LorroTix
''' <summary>
''' Update step that meets the IUpdateBD contract while inheriting MisiHelper, whose ChildRun it
''' overrides.
''' </summary>
Class Misi_2013009

    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The school key is not used here, so the same parish check runs whatever school is passed.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The parish code is passed as a string with its leading zero kept.
        Call MisiHelper.CheckNovasFreguesiasMISI("010121")
    End Sub

    ''' <summary>
    ''' The version matches the digits in the class name, with a dot after the first four.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2013.009"
    End Function

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Planeamento
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 2, 5, 14, 10, 0)
        End Get
    End Property

    ''' <summary>
    ''' Entry point for IUpdateBD, which only forwards the school key to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
