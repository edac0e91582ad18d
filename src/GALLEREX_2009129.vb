' Sets the EmprestimoLivros flag to 1 on every AnoLectivo 2013 application in S_Candidaturas that
' has at least one ME_ManualEscolarAluno row. ChildRun calls the one private method, and Run hands
' the school id to the inherited MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
  Friend Class Gallerex_2009129
    Inherits GallerexHelper
    Implements IUpdateBD


    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

      ' REQ-2908 - Persistência dos empréstimos de manuais da candidatura anterior para o ano letivo atual
      AlteraEstadoEmprestimoManuaisCandidaturas()

    End Sub

    Public Overrides Function Version() As String
      Return "2009.129"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Gallerex
      End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2013, 10, 4, 12, 30, 0)
      End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

      MotherRun(pkEscola)

    End Sub

    Private Sub AlteraEstadoEmprestimoManuaisCandidaturas()
      Dim query As String

      ' The join returns an application once per manual row, and DISTINCT collapses these, so an
      ' application with three manuals appears once.
      query = "SELECT DISTINCT PK_Candidatura FROM S_Candidaturas JOIN ME_ManualEscolarAluno on FK_Candidatura = PK_Candidatura WHERE AnoLectivo = 2013"
      Dim dados As DataTable = SQL.Q(BdItem.Gallerex, query, SQL.EmptyParam)

      If dados.Rows.Count = 0 Then
        Exit Sub
      End If

      Dim listaCandidaturas As List(Of Integer) = dados.Select().Distinct("PK_Candidatura").ToList
      Dim idsCandidaturas As String = BuildIN(listaCandidaturas, "")

      ' The flag is set to a constant, so a repeated run leaves the same result. With no matching
      ' applications the method exits above, before any IN list is built.
      query = "Update S_Candidaturas set EmprestimoLivros = 1 Where PK_Candidatura in " & idsCandidaturas & " ;"
      SQL.X(BdItem.Gallerex, query, SQL.EmptyParam)

    End Sub

  End Class
End Namespace
