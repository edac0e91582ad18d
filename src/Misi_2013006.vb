' Schema update step for the Planeamento database. When Run is called through MotherRun, it
' creates the CursosVoc_CodigoMISI table with two integer columns.
Imports InovarMais

Namespace LorroTix
Class Misi_2013006

    Inherits MisiHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Keys are column names and values are their SQL types; the dictionary is handed to
        ' CriaTabela as the column definition.
        Dim dicVerdadeiro As New System.Collections.Generic.Dictionary(Of String, String)

        dicVerdadeiro("FK_Turma") = "INT"
        dicVerdadeiro("FK_NivelEnsino") = "INT"
        ' The third argument is passed as an empty string.
        CriaTabela("CursosVoc_CodigoMISI", dicVerdadeiro, "")

    End Sub

    Public Overrides Function Version() As String
        Return "2013.006"
    End Function

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Planeamento
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 11, 29, 20, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
