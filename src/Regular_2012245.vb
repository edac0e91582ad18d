' Adds the VerificaRF bit column to D_Configuracao and widens the Telefone column of four
' enrolment-renewal tables to VARCHAR_255.
Namespace LorroTix
Class Regular_2012245
    Inherits RegularHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.INOVARMAIS
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2016, 06, 16, 18, 24, 0)
        End Get
    End Property
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        CriaCampo("VerificaRF", "D_Configuracao", BDs.DataType.BIT, Nothing)

        ' Each table needs its own call with the same column name and type, so any table left out
        ' of this list keeps its old Telefone size.
        Me.AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula", "Telefone", BDs.DataType.VARCHAR_255)
        Me.AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula10ano", "Telefone", BDs.DataType.VARCHAR_255)
        Me.AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula12ano", "Telefone", BDs.DataType.VARCHAR_255)
        Me.AlterarTamanhoCampoNaTabela("M_RenovacaoMatricula9ano", "Telefone", BDs.DataType.VARCHAR_255)
    End Sub

    Public Overrides Function Version() As String
        Return "2012.245"
    End Function
End Class
End Namespace
