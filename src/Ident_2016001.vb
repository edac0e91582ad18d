' Adds the D_RegistoDeEntradaConsulta table with a login column and entry and exit timestamps. It
' is an IUpdateBD step: Run passes pkEscola to the inherited MotherRun, and ChildRun holds the
' change.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016001

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 3, 16, 10, 12, 0)
        End Get
    End Property


    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        Dim d As New Dictionary(Of String, BDs.DataType)

        d("LoginAluno") = BDs.DataType.VARCHAR_500
        d("DataEntrada") = BDs.DataType.DATETIME
        d("DataSaida") = BDs.DataType.DATETIME


        ' Unlike the later steps, this call has no VerificaExisteTabela check. Ident_2016002
        ' rebuilds this same layout when the table is missing and then renames LoginAluno to
        ' IdAluno.
        CriaTabela("D_RegistoDeEntradaConsulta", d, "")

    End Sub

    Public Overrides Function Version() As String
        Return "2016.001"
    End Function
End Class
End Namespace
