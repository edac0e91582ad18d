' Schema update for the Apps database, versioned "2012.501", that adds the nullable
' SubstituicoesAprovadorNIF column, VARCHAR(20), to D_Configuracao. Run only forwards pkEscola to
' the inherited MotherRun, and the column work sits in the ChildRun override.
Namespace LorroTix
    ''' <summary>Cria o campo de subtituição por NIF parametrizado para os casos em que não funcione o NIF (ME).</summary>
    Friend Class Regular_2012501
        Inherits RegularHelper
        Implements IUpdateBD

#Region "Proprieadades"

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Apps
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2012.501"
        End Function

        Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2026, 09, 24, 11, 0, 0)
            End Get
        End Property

#End Region

#Region "Metodos"

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' The column type goes in as a literal SQL fragment, so the NULL clause is part of
            ' that text, and the fourth argument is passed empty.
            CriaCampo("SubstituicoesAprovadorNIF", "D_Configuracao", "VARCHAR(20) NULL", "")
        End Sub

#End Region

    End Class
End Namespace
