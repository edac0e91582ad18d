' Adds one reason for not being subject to assessment to the D_MotivoNaoSujeitoAvaliacao table, on
' the database returned by Bd.
Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Inserido um novo motivo de não avaliação chamado "Unid. A. Mutidificiência".
''' </summary>
Friend Class Regular_2012253
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' The insert does not check whether the text already exists, so each execution of this
        ' statement adds another row; Regular_2012254 later matches this exact spelling.
        SQL.Q(Bd, "insert into D_MotivoNaoSujeitoAvaliacao (Motivo) values ('Unid. A. Mutidificiência')", SQL.EmptyParam)
    End Sub

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.253"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Galmelio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 9, 26, 12, 24, 00)
        End Get
    End Property
End Class
End Namespace
