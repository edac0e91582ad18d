' Adds a 'Totais' row (Tipo 3) under each R_Mod3DRE record whose canteen rows lack one. For each
' record it multiplies every column of the Tipo 1 row by the same column of the Tipo 2 row, rounds
' each product to two decimals and inserts the products as the Tipo 3 row. Records with no canteen
' rows, or that already have a Tipo 3 row, are skipped, so repeating the step adds no second
' totals row. Run hands the school id to the inherited MotherRun.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
  Friend Class Gallerex_2009132
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
      CriaLinhasTotaisMod3()

    End Sub

    Public Overrides Function Version() As String
      Return "2009.132"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Gallerex
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2013, 10, 28, 21, 35, 0)
      End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run

      MotherRun(pkEscola)

    End Sub

    Private Sub CriaLinhasTotaisMod3()
      Dim query As String = ""

      ' Every record is visited, whatever its AnoLetivo.
      query = "SELECT PK_Mod3DRE, AnoLetivo FROM R_Mod3DRE"
      Dim dtMod3 As DataTable = SQL.Q(BdItem.Gallerex, query, SQL.EmptyParam)

      If dtMod3.Rows.Count = 0 Then
        Exit Sub
      End If

      For Each drMod3 As DataRow In dtMod3.Rows
        ' This id is spliced into the canteen query below and is written as FK_Mod3DRE in the
        ' totals row.
        Dim idMod3 As Integer = drMod3.Try("PK_Mod3DRE", 0)

        query = "SELECT * FROM R_Mod3DRERefeitorio WHERE FK_Mod3DRE = " & idMod3
        Dim dtMod3Refeitorio As DataTable = SQL.Q(BdItem.Gallerex, query, SQL.EmptyParam)

        ' Tipo 3 is the value the insert below writes, so a record that already holds totals is
        ' not given a second one.
        If dtMod3Refeitorio.Rows.Count = 0 OrElse dtMod3Refeitorio.Select("Tipo = 3").Count <> 0 Then
          Continue For
        End If

        ' Only the first Tipo 1 row and the first Tipo 2 row are used. The code expects at least
        ' one of each once a record has any canteen rows and no Tipo 3 row.
        Dim drAlunos = dtMod3Refeitorio.Select("Tipo = 1")(0)
        Dim drValor = dtMod3Refeitorio.Select("Tipo = 2")(0)

        Dim totalPreEscolar As Double = 0
        Dim totalPrimeiroCiclo As Double = 0
        Dim totalPrimeiroCicloEscalaoB As Double = 0
        Dim totalPrimeiroCicloEscalaoSD As Double = 0
        Dim totalCiclo2A As Double = 0
        Dim totalCiclo2B As Double = 0
        Dim totalCiclo2SD As Double = 0
        Dim totalCiclo3A As Double = 0
        Dim totalCiclo3B As Double = 0
        Dim totalCiclo3SD As Double = 0
        Dim totalSecA As Double = 0
        Dim totalSecB As Double = 0
        Dim totalSecSD As Double = 0
        Dim totalPOPHBasicoA As Double = 0
        Dim totalPOPHBasicoB As Double = 0
        Dim totalPOPHBasicoSD As Double = 0
        Dim totalPOPHSecA As Double = 0
        Dim totalPOPHSecB As Double = 0
        Dim totalPOPHSecSD As Double = 0
        Dim totalOutrosAlunos As Double = 0
        Dim totalOutrosUtentes As Double = 0

        ' Each total is the Tipo 1 value times the Tipo 2 value for one column, rounded to two
        ' decimals by Math.Round's default half-to-even rule; e.g. 12 in PreEscolar times 1.46
        ' gives 17.52. Try is passed 0 as the fallback for each column read.
        totalPreEscolar = Math.Round(drAlunos.Try(Of Double)("PreEscolar", 0) * drValor.Try(Of Double)("PreEscolar", 0), 2)
        totalPrimeiroCiclo = Math.Round(drAlunos.Try(Of Double)("PrimeiroCiclo", 0) * drValor.Try(Of Double)("PrimeiroCiclo", 0), 2)
        totalPrimeiroCicloEscalaoB = Math.Round(drAlunos.Try(Of Double)("PrimeiroCiclo_B", 0) * drValor.Try(Of Double)("PrimeiroCiclo_B", 0), 2)
        totalPrimeiroCicloEscalaoSD = Math.Round(drAlunos.Try(Of Double)("PrimeiroCiclo_SD", 0) * drValor.Try(Of Double)("PrimeiroCiclo_SD", 0), 2)
        totalCiclo2A = Math.Round(drAlunos.Try(Of Double)("Ciclo2A", 0) * drValor.Try(Of Double)("Ciclo2A", 0), 2)
        totalCiclo2B = Math.Round(drAlunos.Try(Of Double)("Ciclo2B", 0) * drValor.Try(Of Double)("Ciclo2B", 0), 2)
        totalCiclo2SD = Math.Round(drAlunos.Try(Of Double)("Ciclo2SD", 0) * drValor.Try(Of Double)("Ciclo2SD", 0), 2)
        totalCiclo3A = Math.Round(drAlunos.Try(Of Double)("Ciclo3A", 0) * drValor.Try(Of Double)("Ciclo3A", 0), 2)
        totalCiclo3B = Math.Round(drAlunos.Try(Of Double)("Ciclo3B", 0) * drValor.Try(Of Double)("Ciclo3B", 0), 2)
        totalCiclo3SD = Math.Round(drAlunos.Try(Of Double)("Ciclo3SD", 0) * drValor.Try(Of Double)("Ciclo3SD", 0), 2)
        totalSecA = Math.Round(drAlunos.Try(Of Double)("SecA", 0) * drValor.Try(Of Double)("SecA", 0), 2)
        totalSecB = Math.Round(drAlunos.Try(Of Double)("SecB", 0) * drValor.Try(Of Double)("SecB", 0), 2)
        totalSecSD = Math.Round(drAlunos.Try(Of Double)("SecSD", 0) * drValor.Try(Of Double)("SecSD", 0), 2)
        totalPOPHBasicoA = Math.Round(drAlunos.Try(Of Double)("POPHBasicoA", 0) * drValor.Try(Of Double)("POPHBasicoA", 0), 2)
        totalPOPHBasicoB = Math.Round(drAlunos.Try(Of Double)("POPHBasicoB", 0) * drValor.Try(Of Double)("POPHBasicoB", 0), 2)
        totalPOPHBasicoSD = Math.Round(drAlunos.Try(Of Double)("POPHBasicoSD", 0) * drValor.Try(Of Double)("POPHBasicoSD", 0), 2)
        totalPOPHSecA = Math.Round(drAlunos.Try(Of Double)("POPHSecA", 0) * drValor.Try(Of Double)("POPHSecA", 0), 2)
        totalPOPHSecB = Math.Round(drAlunos.Try(Of Double)("POPHSecB", 0) * drValor.Try(Of Double)("POPHSecB", 0), 2)
        totalPOPHSecSD = Math.Round(drAlunos.Try(Of Double)("POPHSecSD", 0) * drValor.Try(Of Double)("POPHSecSD", 0), 2)
        totalOutrosAlunos = Math.Round(drAlunos.Try(Of Double)("OutrosAlunos", 0) * drValor.Try(Of Double)("OutrosAlunos", 0), 2)
        totalOutrosUtentes = Math.Round(drAlunos.Try(Of Double)("OutrosUtentes", 0) * drValor.Try(Of Double)("OutrosUtentes", 0), 2)

        ' The column list must match the VALUES list position by position. Tipo gets 3 and
        ' Descricao 'Totais', and the audit columns get GETDATE() and a fixed user string.
        query = "INSERT INTO R_Mod3DRERefeitorio (FK_Mod3DRE, Tipo, Descricao, PreEscolar, PrimeiroCiclo, PrimeiroCiclo_B, PrimeiroCiclo_SD, Ciclo2A, Ciclo2B, Ciclo2SD, Ciclo3A, Ciclo3B, Ciclo3SD, SecA, SecB, SecSD, POPHBasicoA, POPHBasicoB, POPHBasicoSD, POPHSecA, POPHSecB, POPHSecSD, OutrosAlunos, OutrosUtentes, CreatedOn, CreatedBy, ModifiedOn, ModifiedBy) "
        ' Each Double is turned into text with the current culture, so under a comma-decimal
        ' culture 17.52 becomes "17,52". Replacing the comma with a dot gives the 17.52 literal
        ' that SQL expects.
        query += "VALUES(" & idMod3 & ", 3, 'Totais', " & Replace(totalPreEscolar, ",", ".") & ", " & Replace(totalPrimeiroCiclo, ",", ".") & ", " & Replace(totalPrimeiroCicloEscalaoB, ",", ".") & ", " & Replace(totalPrimeiroCicloEscalaoSD, ",", ".") & ", " & Replace(totalCiclo2A, ",", ".") & ", " & Replace(totalCiclo2B, ",", ".") & ", " & Replace(totalCiclo2SD, ",", ".") & ", " & Replace(totalCiclo3A, ",", ".") & ", " & Replace(totalCiclo3B, ",", ".") & ", " & Replace(totalCiclo3SD, ",", ".") & ", " & Replace(totalSecA, ",", ".") & ", " & Replace(totalSecB, ",", ".") & ", " & Replace(totalSecSD, ",", ".") & ", " & Replace(totalPOPHBasicoA, ",", ".") & ", " & Replace(totalPOPHBasicoB, ",", ".") & ", " & Replace(totalPOPHBasicoSD, ",", ".") & ", " & Replace(totalPOPHSecA, ",", ".") & ", " & Replace(totalPOPHSecB, ",", ".") & ", " & Replace(totalPOPHSecSD, ",", ".") & ", " & Replace(totalOutrosAlunos, ",", ".") & ", " & Replace(totalOutrosUtentes, ",", ".") & ", GETDATE(), 'GALMELIO+AZ', GETDATE(), 'GALMELIO+AZ')"
        SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Gallerex, query, SQL.EmptyParam)
      Next

    End Sub
  End Class

End Namespace
