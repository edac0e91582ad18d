' Sets AnoLectivoFim to 2014 on the C_Curso rows with CurriculoAcores 0 and FK_NivelEnsino 1. It
' then creates an official curriculum, and only if CriaCurriculoOficial returns True does it add
' three curricular matrices with their distributions.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.StringExt
Namespace LorroTix
  Friend Class Regular_2012187
    Inherits RegularHelper
    Implements IUpdateBD


    Public Sub New()
    End Sub

    ''' <summary>
    ''' The C_Curso update runs unconditionally, with By's single quotes doubled so the user name
    ''' stays inside the SQL literal. Only the curriculum part below depends on the Boolean result.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
      'UPDATE C_CURSO
      SQL.X(BdItem.Regular, "update C_Curso set AnoLectivoFim = 2014, ModifiedBy = '{0}', ModifiedOn = getdate() where CurriculoAcores = 0 and FK_NivelEnsino = 1".FormatWith(By.Replace("'", "''")))


      'Cria o currículo de pré-escolar
      If CriaCurriculoOficial("Pré-Escolar", "Lei Nº 5/97", 1, 5, 480, False, 2015, 0) Then
        ' All three calls reuse 480, the same value passed to CriaCurriculoOficial, and differ
        ' only in their second argument: 1, 2 and 167.
        CriaMatrizEDistribuicaoCurricular(480, 1, 0, "Pré-Escolar", "Pré-Escolar", 0, {0, 0, 0, 0})
        CriaMatrizEDistribuicaoCurricular(480, 2, 0, "Pré-Escolar", "Pré-Escolar", 0, {0, 0, 0, 0})
        CriaMatrizEDistribuicaoCurricular(480, 167, 0, "Pré-Escolar", "Pré-Escolar", 0, {0, 0, 0, 0})
      End If
    End Sub

    Public Overrides Function Version() As String
      Return "2012.187"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Regular
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2014, 10, 24, 10, 8, 0)
      End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
      MotherRun(pkEscola)
    End Sub

  End Class

End Namespace
