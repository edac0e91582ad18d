' Adds a nonclustered index on M_MatriculaFalta.FK_LinhaMatricula in the Regular database. The
' index includes FK_TipoFalta, DataFalta, HoraInicio and HoraTermo. Run hands off to the inherited
' MotherRun, and ChildRun holds the work itself.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
  Friend Class Regular_2012184
    Inherits RegularHelper
    Implements IUpdateBD


    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
      Try
        ' Any exception raised while creating the index is caught and discarded, so a failure here
        ' never propagates out of ChildRun.
        SQL.X(BdItem.Regular, "CREATE NONCLUSTERED INDEX [idx_faltas_linhamatricula] ON [dbo].[M_MatriculaFalta] ([FK_LinhaMatricula]) INCLUDE ([FK_TipoFalta],[DataFalta],[HoraInicio],[HoraTermo])")
      Catch
      End Try
    End Sub

    Public Overrides Function Version() As String
      Return "2012.184"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Regular
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2014, 10, 10, 15, 6, 0)
      End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
      MotherRun(pkEscola)
    End Sub

  End Class

End Namespace
