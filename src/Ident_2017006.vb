Namespace LorroTix
''' <summary>
''' Step 2017.006 adds the MinutosPorTempo column.
''' </summary>
Friend Class Ident_2017006
    Inherits IdentHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Reports which database this update targets; the getter always returns the same BdItem value,
    ''' Escola.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A fixed timestamp is built on each read, so every call yields an equal value.
            Return New Date(2017, 09, 04, 13, 00, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Hands the work to the inherited MotherRun with the same pkEscola, rather than calling
        ' ChildRun directly.
        Me.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim nome As String = "MinutosPorTempo"

        ' INT column on the AnoLectivoGrelha table, with "0" passed as the default text.
        If CriaCampo(nome, TORMERIO.Tables.AnoLectivoGrelha, Bds.DataType.INT, "0") Then

        End If

    End Sub

    Public Overrides Function Version() As String
        ' Same digits as the class name suffix, with a dot in between.
        Return "2017.006"
    End Function
End Class
End Namespace
