' Adds sixteen UFCDs with codes CLC_B1_A to CLC_B3_LE_B as one inovarMais update step, then marks
' them as the Base component. Run forwards to the inherited MotherRun. All the work is in
' ChildRun, which makes the CriaUFCD calls first and the UPDATE last, and does not use pkEscola.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Misi_2024009
  Inherits MisiHelper
  Implements IUpdateBD

  Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return InovarMais.Core.Shared.BdItem.inovarMais
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2024.009"
  End Function

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2024, 10, 3, 15, 30, 0)
    End Get
  End Property

  Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  Public Overrides Sub ChildRun(pkEscola As Integer)
    ' The B1 and B2 codes, including the B2_LE pair, pass 25 as the third argument. The B3 codes
    ' below pass 50.
    CriaUFCD("CLC_B1_A", "Interpretar e produzir discursos orais de carácter lúdico e informativo-funcional", 25, "", "", "", "", 4)
    CriaUFCD("CLC_B1_B", "Interpretar textos simples de interesse para a vida quotidiana", 25, "", "", "", "", 4)
    CriaUFCD("CLC_B1_C", "Produzir textos escritos com finalidades informativofuncionais do quotidiano", 25, "", "", "", "", 4)
    CriaUFCD("CLC_B1_D", "Interpretar e produzir as principais linguagens não verbais utilizadas no quotidiano", 25, "", "", "", "", 4)
    CriaUFCD("CLC_B2_A", "Interpretar e produzir discursos orais adequados a diferentes contextos", 25, "", "", "", "", 4)
    CriaUFCD("CLC_B2_B", "Interpretar textos de carácter informativo e reflexivo", 25, "", "", "", "", 4)
    CriaUFCD("CLC_B2_C", "Produzir textos escritos com finalidades específicas", 25, "", "", "", "", 4)
    CriaUFCD("CLC_B2_D", "Interpretar e produzir linguagem não verbal adequada a finalidades variadas", 25, "", "", "", "", 4)
    CriaUFCD("CLC_B2_LE_A", "Compreender e usar oralmente e por escrito, expressões familiares e quotidianas do universo pessoal", 25, "", "", "", "", 4)
    CriaUFCD("CLC_B2_LE_B", "Compreender e usar oralmente e por escrito, expressões frequentes relacionadas com a comunidade envolvente", 25, "", "", "", "", 4)
    ' From here on, every call passes 50 in place of 25. The other arguments stay the same as in
    ' the B1 and B2 calls.
    CriaUFCD("CLC_B3_A", "Interpretar e produzir discursos orais adequados a diferentes contextos, fundamentando opiniões", 50, "", "", "", "", 4)
    CriaUFCD("CLC_B3_B", "Interpretar textos de carácter informativo, reflexivo, argumentativo e literário", 50, "", "", "", "", 4)
    CriaUFCD("CLC_B3_C", "Produzir textos escritos informativos, reflexivos e persuasivos", 50, "", "", "", "", 4)
    CriaUFCD("CLC_B3_D", "Interpretar e produzir linguagem não verbal adequada a contextos diversificados, de caráter restrito ou universal", 50, "", "", "", "", 4)
    CriaUFCD("CLC_B3_LE_A", "Compreender e usar oralmente e por escrito, frases e expressões frequentes relacionadas com o mundo do trabalho", 50, "", "", "", "", 4)
    CriaUFCD("CLC_B3_LE_B", "Compreender e usar oralmente e por escrito, frases e expressões frequentes relacionadas com atividades de lazer", 50, "", "", "", "", 4)
    ' This runs after all the CriaUFCD calls, so Cursos_UFCD rows they add under these codes are
    ' included. In SQL Server LIKE, % matches any tail and _ matches any single character. So the
    ' pattern covers all sixteen codes and every other CodigoUFCD fitting CLC?B, and it sets
    ' Componente to 'Base' on all of them, each time the step runs.
    SQL.X(InovarMais.Core.Shared.BdItem.inovarMais, "UPDATE Cursos_UFCD SET Componente = 'Base' WHERE CodigoUFCD LIKE 'CLC_B%'", SQL.EmptyParam)
  End Sub
End Class
End Namespace
