' Makes two schema changes through the IUpdateBD entry Run, which hands pkEscola to the inherited
' MotherRun, while ChildRun does the work. It creates D_RenovacaoMatriculaVocPro if absent. It
' also brings D_RegistoDeEntradaConsulta to a newer shape, with IdAluno in place of LoginAluno
' plus an IdUtilizador column. Both branches for that second table end with the same columns,
' whether or not the table was already there.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016002

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 4, 7, 10, 38, 0)
        End Get
    End Property


    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' The existence check means a rerun, or a database that already has the table, does not
        ' attempt a second create.
        If VerificaExisteTabela("D_RenovacaoMatriculaVocPro", "") = False Then

            Dim d As New Dictionary(Of String, BDs.DataType)

            d("FK_Aluno") = BDs.DataType.INT
            d("AnoLetivo") = BDs.DataType.INT
            d("Curso") = BDs.DataType.VARCHAR_500
            d("FK_TurmaDestino") = BDs.DataType.INT
            d("Profissional") = BDs.DataType.BIT
            d("Observacoes") = BDs.DataType.VARCHAR_8000
            d("TipoEE") = BDs.DataType.INT
            d("NomeEE") = BDs.DataType.VARCHAR_500
            d("TelefoneEE") = BDs.DataType.VARCHAR_50
            d("CodPostalEE") = BDs.DataType.VARCHAR_50
            d("MoradaEE") = BDs.DataType.VARCHAR_500
            d("LocalidadeEE") = BDs.DataType.VARCHAR_500

            CriaTabela("D_RenovacaoMatriculaVocPro", d, "")
        End If


        If VerificaExisteTabela("D_RegistoDeEntradaConsulta", "") = True Then

            AlteraNomeCampoNaTabela("D_RegistoDeEntradaConsulta", "LoginAluno", "IdAluno")
            CriaCampo("IdUtilizador", "D_RegistoDeEntradaConsulta", BDs.DataType.VARCHAR_500, Nothing)


        Else


            ' Missing table: the original three-column layout is built first, so the rename and
            ' the new column below apply exactly as they do on an existing table.
            Dim d As New Dictionary(Of String, BDs.DataType)

            d("LoginAluno") = BDs.DataType.VARCHAR_500
            d("DataEntrada") = BDs.DataType.DATETIME
            d("DataSaida") = BDs.DataType.DATETIME

            CriaTabela("D_RegistoDeEntradaConsulta", d, "")
            AlteraNomeCampoNaTabela("D_RegistoDeEntradaConsulta", "LoginAluno", "IdAluno")
            CriaCampo("IdUtilizador", "D_RegistoDeEntradaConsulta", BDs.DataType.VARCHAR_500, Nothing)

        End If

    End Sub

    Public Overrides Function Version() As String
        Return "2016.002"
    End Function
End Class
End Namespace
