' An Inovar update step like its siblings: Run hands pkEscola to the inherited MotherRun, and
' ChildRun passes one unit to CriaUFCD.
Imports InovarMais.Core.Shared
Imports InovarMais.Core.SQL
Namespace LorroTix
Class Misi_2021007
    Inherits MisiHelper
    Implements IUpdateBD
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Inovar
        End Get
    End Property
    Public Overrides Function Version() As String
        Return "2021.007"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 9, 9, 15, 0, 0)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Compared with the 10005 and 10006 calls, this one passes 50 instead of 25 as the third
    ''' argument and 4 instead of 0 as the last.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' ------------- 3 C ------------------
        CriaUFCD("7457", "Língua inglesa - turismo cultural e ambiental", 50, "", "", "", "", 4)
    End Sub
End Class
End Namespace
