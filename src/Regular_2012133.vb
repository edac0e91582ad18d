' Schema update step that creates two tables in the regular database. The first is keyed to a
' matricula, a curriculum matrix and a measure type, and adds a date and two text fields. The
' second links by id to the first and holds a fault type, a module, a date, and start and end
' times. Run passes control to MotherRun of RegularHelper, while ChildRun holds this step's own
' work.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Regular_2012133
    Inherits RegularHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Dim vlcCampos As New Generic.Dictionary(Of String, BDs.DataType)
        vlcCampos("FK_Matricula") = BDs.DataType.INT
        vlcCampos("FK_MatrizCurricular") = BDs.DataType.INT
        vlcCampos("FK_TipoMedida") = BDs.DataType.INT
        vlcCampos("Data") = BDs.DataType.DATETIME
        vlcCampos("Modalidade") = BDs.DataType.VARCHAR_255
        vlcCampos("Avaliacao") = BDs.DataType.VARCHAR_255
        Me.CriaTabela("V_EstatutoAlunoMedidasVocacional", vlcCampos, "")

        ' FK_EstatutoAlunoMedidasVocacional refers by name to the table created just above, so the
        ' two CriaTabela calls keep this order.
        Dim vlcCampos2 As New Generic.Dictionary(Of String, BDs.DataType)
        vlcCampos2("FK_EstatutoAlunoMedidasVocacional") = BDs.DataType.INT
        vlcCampos2("FK_TipoFalta") = BDs.DataType.INT
        vlcCampos2("FK_MatrizModuloVocacional") = BDs.DataType.INT
        vlcCampos2("Data") = BDs.DataType.DATETIME
        vlcCampos2("HoraInicio") = BDs.DataType.VARCHAR_10
        vlcCampos2("HoraTermo") = BDs.DataType.VARCHAR_10
        Me.CriaTabela("V_EstatutoAlunoMomentoRecuperadoVocacional", vlcCampos2, "")

    End Sub

    Public Overrides Function Version() As String
        Return "2012.133"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.regular
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2013, 12, 5, 11, 58, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class

End Namespace
