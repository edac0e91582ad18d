' Update step for the Sdic database, tagged version 2015.009, that loads an embedded SQL resource
' and hands its text to SQL.X for BdItem.Sdic. Run forwards the school key to MotherRun.
Imports InovarMais.Core


Namespace LorroTix
    Friend Class Misi_2015009
        Inherits MisiHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 9, 17, 14, 20, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Loads the resource named 000_CursosUFCD_Dados15.sql. This step differs from step
            ' 2015.007 only in the resource name and the version string.
            Dim sqlText As String = EmbededResourceLoader.LoadEmbeddedText("000_CursosUFCD_Dados15.sql")
            SQL.X([Shared].BdItem.Sdic, sqlText, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.009"
        End Function

    End Class
End Namespace
