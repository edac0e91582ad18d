' Cleans up bracket data in S_Escaloes in two steps that ChildRun runs in order. The first removes
' brackets of any AnoLectivo after 2013, and the second renumbers the POPH brackets in years where
' POPHA still has Ordem 4. Both write through the SubSonic Gallerex connection helper rather than
' BdItem, and Run hands the school id to the inherited MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
  Friend Class Gallerex_2009130
    Inherits GallerexHelper
    Implements IUpdateBD


    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

      ApagaEscaloesAnoLectivoSuperior2013()
      ALteraOrdemEscaloesPOPH()

    End Sub

    Public Overrides Function Version() As String
      Return "2009.130"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Gallerex
      End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2013, 10, 10, 12, 30, 0)
      End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

      MotherRun(pkEscola)

    End Sub

    ''' <summary>
    ''' The delete runs only while today's date is on or before the fixed cutoff. A run after the
    ''' cutoff leaves the later years untouched.
    ''' </summary>
    Private Sub ApagaEscaloesAnoLectivoSuperior2013()

      ' #48141: Iniciar os escalões dos moldes de candidatura a partir de 1 de Novembro
      If Now.Date > New Date(2013, 10, 31) Then
        Exit Sub
      End If

      SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, "DELETE FROM S_Escaloes WHERE AnoLectivo > 2013", SQL.EmptyParam)

    End Sub

    Private Sub ALteraOrdemEscaloesPOPH()

      Dim query As String

      ' Only POPHA at Ordem 4 marks a year to renumber, and only years after 2011 are considered.
      ' Once POPHA moves to 5 this query finds nothing, so a rerun does no updates.
      query = "SELECT DISTINCT AnoLectivo FROM S_Escaloes WHERE Abreviatura = 'POPHA' AND Ordem = 4 AND AnoLectivo > 2011"
      Dim anosLectivos As List(Of Integer) = SQL.Q(BdItem.Gallerex, query, SQL.EmptyParam).Distinct("AnoLectivo")

      If anosLectivos.Count = 0 Then
        Exit Sub
      End If

      ' If both 2012 and 2013 are found, for example, a single IN list covers them, and all three
      ' updates below use that list.
      Dim listaAnosLectivos As String = BuildIN(anosLectivos, "")

      ' All three POPH brackets move together in the same years, to 5, 6 and 7. This is the same
      ' order Gallerex_2009133 gives them.
      query = "update S_Escaloes SET Ordem = 5 where Abreviatura = 'POPHA' and AnoLectivo in " & listaAnosLectivos & "; "
      query += "update S_Escaloes SET Ordem = 6 where Abreviatura = 'POPHB' and AnoLectivo in " & listaAnosLectivos & "; "
      query += "update S_Escaloes SET Ordem = 7 where Abreviatura = 'POPHS' and AnoLectivo in " & listaAnosLectivos & "; "
      SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, query, SQL.EmptyParam)
    End Sub
  End Class
End Namespace
