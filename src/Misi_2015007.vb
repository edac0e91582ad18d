' Update step for the Sdic database, tagged version 2015.007. Its body reads the embedded text
' resource 000_CursosUFCD_Dados14.sql and passes its contents to SQL.X with SQL.EmptyParam, and
' Run forwards the school key to the base MotherRun.
Imports InovarMais.Core


Namespace LorroTix
    Friend Class Misi_2015007
        Inherits MisiHelper
        Implements IUpdateBD
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 9, 10, 19, 16, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The SQL lives in the assembly's embedded resources rather than in this code, so
            ' changing what this step sends means editing that resource.
            Dim sqlText As String = EmbededResourceLoader.LoadEmbeddedText("000_CursosUFCD_Dados14.sql")
            SQL.X([Shared].BdItem.Sdic, sqlText, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2015.007"
        End Function

    End Class
End Namespace
