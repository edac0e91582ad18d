' Creates two tables, C_ParametroAvaliacao and M_ParametroAvaliacaoNota, through the inherited
' CriaTabela. Each table is described by a dictionary from column name to DataType. The second
' table points back to the first through its FK_ParametroAvaliacao column. The text columns use
' the VARCHAR widths named by the DataType values, and NotaPositiva is the only BIT column.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Extensions.StringExt
Imports LorroTix.BDs
Namespace LorroTix
  Friend Class Regular_2012186
    Inherits RegularHelper
    Implements IUpdateBD


    Public Sub New()
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
      ' Keys are column names and values their DataType; assigning a key that already exists would
      ' replace its type rather than add a second column.
      Dim campos As New Dictionary(Of String, DataType)
      campos("FK_Curso") = DataType.INT
      campos("FK_Disciplina") = DataType.INT
      campos("FK_GrupoOpcaoDisciplinar") = DataType.INT
      campos("AnoLectivo") = DataType.INT
      campos("Parametro") = DataType.VARCHAR_8000
      campos("TipoParametro") = DataType.VARCHAR_50
      campos("Ordem") = DataType.INT
      CriaTabela("C_ParametroAvaliacao", campos)

      ' A fresh dictionary is needed here, because reusing the first one would hand its seven
      ' entries, such as FK_Curso and Ordem, to the second CriaTabela call as well.
      campos = New Dictionary(Of String, DataType)
      campos("FK_ParametroAvaliacao") = DataType.INT
      campos("Parametro") = DataType.VARCHAR_8000
      campos("FK_Matricula") = DataType.INT
      campos("MomentoAvaliacao") = DataType.VARCHAR_50
      campos("FK_Nota") = DataType.INT
      campos("Nota") = DataType.VARCHAR_50
      campos("NotaDescricao") = DataType.VARCHAR_255
      campos("NotaPositiva") = DataType.BIT
      CriaTabela("M_ParametroAvaliacaoNota", campos)

    End Sub

    Public Overrides Function Version() As String
      Return "2012.186"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Regular
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2014, 10, 20, 9, 47, 0)
      End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
      MotherRun(pkEscola)
    End Sub

  End Class

End Namespace
