' Schema update step for the Planeamento database. When Run is called, it goes through the
' helper's MotherRun, and its ChildRun executes an embedded SQL script.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2013004
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Planeamento
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 9, 11, 12, 30, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The whole script text is sent to SQL.X as a single command against Planeamento; nothing
        ' in this class inspects or splits it.
        Dim sqlString As String = EmbededResourceLoader.LoadEmbeddedText("000_CursosUFCD_Dados13.sql")
        SQL.X(Core.Shared.BdItem.Planeamento, sqlString, SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        Return "2013.004"
    End Function
End Class
End Namespace
