' Adds three subjects to the DisciplinasMISI table of the inovarMais database, inserting only
' codes that are not already there. ChildRun queries for each code first, so running the step
' again adds no duplicates. Run only forwards to the inherited MotherRun, and pkEscola is not used
' in the SQL.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class Misi_2024008
  Inherits MisiHelper
  Implements IUpdateBD

  Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return InovarMais.Core.Shared.BdItem.inovarMais
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2024.008"
  End Function

  Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2024, 9, 25, 15, 30, 0)
    End Get
  End Property

  Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  Public Overrides Sub ChildRun(pkEscola As Integer)
    Dim sqlInserts As String

    ' This holds only the INSERT head and its 35-column list. The VALUES part is appended per row
    ' below, so the value list must keep the same count and order as these columns.
    sqlInserts = "INSERT INTO [dbo].[DisciplinasMISI]([CodDisc],[Disciplina],[TemParametro],[Observacoes],[PreEscolar],[BasReg1C],[BasReg2C],[BasReg3C],[BasRec1C],[BasRec2C],[BasRec3C],[Sec_Regular_CursosGeral],[Sec_Regular_CursosCH],[Sec_Regular_CursosTecnologicos],[Sec_Regular_Artistico],[Sec_PlanosProprios],[Sec_Profissional],[Sec_Recorrente_CursosCH],[Sec_Recorrente_CursosTecnologicos],[Sec_Recorrente_Artistico],[CEF],[EFA],[Artistico_Musica],[Artistico_Danca],[CET],[CreatedOn],[CreatedBy],[ModifiedOn],[ModifiedBy],[BasVocacional],[Sec_Artistico_ArtesVisuaisEAudioVisuais],[Sec_Artistico_Musica],[Sec_Artistico_Danca],[Sec_Recorrente_ArtesVisuaisEAudioVisuais],[Sec_Vocacional])"
    Dim disciplinas As New Dictionary(Of Integer, String) From {
      {21917, "Técnicas de Interpretação Teatral"},
      {21918, "Improvisação(Movimento)"},
      {21919, "Formação Artística Especializada"}}

    For Each key In disciplinas

      ' For key 21917 this builds "Select CodDisc from DisciplinasMISI where CodDisc = 21917;".
      ' The code is an Integer, so it goes into the text unquoted.
      Dim sqlCheck As String = "Select CodDisc from DisciplinasMISI where CodDisc = {0};".FormatWith(key.Key)
      Dim dtCheck = SQL.Q(InovarMais.Core.Shared.BdItem.inovarMais, sqlCheck, SQL.EmptyParam)
      ' One or more returned rows means the code already exists, and the loop moves on without
      ' touching that row. So an existing name is never updated.
      If dtCheck.Rows.Count > 0 Then
        'item exist => nothing to do
        Continue For
      Else
        'no item => insert
        Dim sqlInsert As String = "{0} VALUES ({1},'{2}','','','','','x','x','','','','','','','','','','','','','','','','','',GetDate(),'',GetDate(),'','','','','','','');".FormatWith(sqlInserts, key.Key, key.Value)
        ' The insert holds the code, then the quoted name, then 'x' in two columns. CreatedOn and
        ' ModifiedOn get the server's GetDate(), and every other column gets an empty string.
        SQL.X(InovarMais.Core.Shared.BdItem.inovarMais, sqlInsert, SQL.EmptyParam)
      End If
    Next
  End Sub

End Class
End Namespace
