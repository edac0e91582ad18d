Namespace LorroTix
Friend Class Misi_2024006
  Inherits MisiHelper
  Implements IUpdateBD

  ''' <summary>
  ''' Returns the same BdItem member as Misi_2024005, so both steps run against the same target.
  ''' </summary>
  Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return InovarMais.Core.Shared.BdItem.inovarMais
    End Get
  End Property

  Public Overrides Function Version() As String
    ' This step differs from 2024.005 only in this literal, CreatedOn and the ChildRun calls. Bd
    ' and Run are identical.
    Return "2024.006"
  End Function

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2024, 8, 27, 10, 55, 0)
    End Get
  End Property

  ''' <summary>
  ''' Forwards pkEscola unchanged to MotherRun, and ChildRun below ignores pkEscola as well.
  ''' </summary>
  Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  ''' <summary>
  ''' The painter units pass a final argument of 2, where the firefighter and communication steps
  ''' pass 4. Area 582 is the first three digits of 582143.
  ''' </summary>
  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' 10533 to 10535 carry 25, 50 and 25 hours, 100 in all. Each passes the same four
    ' qualification and area arguments and the final 2.
    CriaUFCD("10533", "Reparação e revestimento de superfícies exteriores", 25, "582143", "582", "Construção Civil e Engenharia Civil", "Pintor/a de Construção Civil", 2)
    CriaUFCD("10534", "Preparação, envernizamento e enceramento de superfícies interiores de madeira", 50, "582143", "582", "Construção Civil e Engenharia Civil", "Pintor/a de Construção Civil", 2)
    CriaUFCD("10535", "Construção sustentável e nZEB", 25, "582143", "582", "Construção Civil e Engenharia Civil", "Pintor/a de Construção Civil", 2)
  End Sub
End Class
End Namespace
