Namespace LorroTix
Class Ident_2016026
    Inherits IdentHelper
    Implements IUpdateBD


    ''' <summary>
    ''' Bd always reports BdItem.Ident, which links this IUpdateBD implementation to that database
    ''' item.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Ident
        End Get
    End Property

    ''' <summary>
    ''' Returns a constant timestamp, so every read gives the same value.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 2, 2, 18, 40, 0)
        End Get
    End Property

    ''' <summary>
    ''' Run only forwards pkEscola to the base MotherRun and adds no logic of its own.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Maps each column name to its data type; the finished map goes to CriaTabela together
        ' with the table name I_IdentAlunoLog.
        Dim dic As New Dictionary(Of String, BDs.DataType)
        dic("FK_IdentAluno") = BDs.DataType.INT
        dic("Data") = BDs.DataType.DATETIME
        dic("IDUtilizador") = BDs.DataType.INT
        dic("IP") = BDs.DataType.VARCHAR_500
        dic("Alteracoes") = BDs.DataType.VARCHAR_MAX
        ' Alteracoes is VARCHAR_MAX, so a change entry has no fixed length cap, unlike the IP
        ' column at 500 characters.
        CriaTabela("I_IdentAlunoLog", dic)


    End Sub

    ''' <summary>
    ''' A fixed version string that matches the numeric suffix of the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2016.026"
    End Function

End Class

End Namespace
