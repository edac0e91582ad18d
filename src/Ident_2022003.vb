' Splits each structure of other minutes into one copy per school year, based on the dates of its
' minutes, and turns its participant list into participant rows for each minute. ChildRun calls
' MigrateOutrasAtas, which does all its work on one connection. It checks the tables, adds the
' year column, then for each structure inserts yearly copies, points the minutes to them and
' deletes the original.
Imports LorroTix.IdentOrmModel
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports ServiceStack
Imports ServiceStack.OrmLite
Imports System.Data

Namespace LorroTix
Friend Class Ident_2022003
  Inherits IdentHelper
  Implements IUpdateBD

#Region "Script BD"
  Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
    MotherRun(pkEscola)
  End Sub

  ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
    Get
      Return BdItem.IDENT
    End Get
  End Property

  ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
    Get
      Return New Date(2022, 04, 01, 11, 45, 0)
    End Get
  End Property

  Public Overrides Function Version() As String
    Return "2022.003"
  End Function

  Public Overrides Sub ChildRun(pkEscola As Integer)
    MigrateOutrasAtas()
  End Sub

  Sub MigrateOutrasAtas()
    Using db As IDbConnection = IdentDataConnection.DBFactory.OpenDbConnection
      ' 1. verificar se existe d_atas outras
      If db.TableExists("D_AtasOutras_Estrutura") = False Then Return

      ' The participant table is created further down, so if it already exists the split has
      ' already run and a second pass would duplicate structures.
      If db.TableExists("A_AtasOutras_Participante") Then Return

      db.CreateTableIfNotExists(Of AtasOutras_Participante)

      db.AddColumnIfNotExists(Of AtasOutras_Estrutura)(Function(x) x.AnoLetivo, Nothing, "0", False)


      ' Only structures without a school year are split, since the copies inserted below carry
      ' one.
      Dim estruturas As List(Of AtasOutras_Estrutura) = db.Select(Of AtasOutras_Estrutura)(Function(x) x.AnoLetivo = Nothing)

      For Each estrutura As AtasOutras_Estrutura In estruturas
        Dim idEstutura As Integer = estrutura.Id

        Dim atas As List(Of AtasOutras_Ata) = db.Select(Of AtasOutras_Ata)(Function(x) x.IdEstruturaAta = idEstutura)
        Dim anoInicio As Integer = 2019
        Dim anoFim As Integer = 2021


        If atas.Any Then
          ' Example: minutes dated October 2020 and March 2022 give years 2019 to 2023. The -1 is
          ' needed because a minute from January to August belongs to the school year that began
          ' the autumn before, and years with no minutes are skipped below.
          anoInicio = atas.Min(Function(x) x.Data.Year) - 1
          anoFim = atas.Max(Function(x) x.Data.Year) + 1
        Else
          ' se estrutura não tem atas, fica com o ano 2021
          estrutura.AnoLetivo = 2021

          ' Unlike a split structure, this one keeps its Id and is not deleted.
          db.Save(estrutura)

          Continue For
        End If


        '2. Participantes
        Dim participantes As List(Of Integer) = If(estrutura.ParticipantesIdsUtilizadores Is Nothing, New List(Of Integer), New List(Of Integer)(estrutura.ParticipantesIdsUtilizadores))
        If estrutura.IdUtilizadorPresidente > 0 Then
          participantes.Add(estrutura.IdUtilizadorPresidente)
        End If

        ' The president is merged in and duplicates are removed, so each user yields one
        ' participant row per minute.
        Dim participantesFiltered = participantes.Distinct
        Dim participantesOut As List(Of AtasOutras_Participante) = participantesFiltered.Select(Function(x) New AtasOutras_Participante With {.IdUtilizador = x}).ToList

        For anoLetivo As Integer = anoInicio To anoFim
          Dim startSchoolYear As Date = New Date(anoLetivo, 9, 1)
          ' School year N runs from 1 September N to the last tick before 1 September N+1, so a
          ' minute dated 2022-03-10 lands in 2021.
          Dim endSchoolYear As Date = New Date(anoLetivo + 1, 9, 1).AddTicks(-1)

          ' juntar atas
          Dim atasAnoLetivo As List(Of AtasOutras_Ata) = atas.FindAll(Function(x) x.Data.IsBetween(startSchoolYear, endSchoolYear))

          ' se existem atas no ano letivo
          If atasAnoLetivo.Any = False Then Continue For

          ' nova estruturas por ano letivo
          Dim novaEstrutura As New AtasOutras_Estrutura

          novaEstrutura.Designacao = estrutura.Designacao
          novaEstrutura.ParticipantesIdsUtilizadores = estrutura.ParticipantesIdsUtilizadores
          novaEstrutura.IdUtilizadorPresidente = estrutura.IdUtilizadorPresidente
          ' Designation and participants are copied, and Id and User are reset for the new row.
          novaEstrutura.Id = 0
          novaEstrutura.User = ""
          novaEstrutura.AnoLetivo = anoLetivo

          db.Insert(novaEstrutura)

          ' The new Id is read back so the minutes can be pointed to the yearly copy.
          Dim idNovaEstrutura As Integer = db.GetLastInsertId

          For Each ataAno As AtasOutras_Ata In atasAnoLetivo
            ' atualizar estruturaId nas atas
            db.UpdateOnly(New AtasOutras_Ata With {.IdEstruturaAta = idNovaEstrutura}, Function(x) New With {x.IdEstruturaAta}, Function(w) w.Id = ataAno.Id)

            ' migrar participantes se novo
            If db.Count(Of AtasOutras_Participante)(Function(x) x.IdAta = ataAno.Id) > 0 Then
            Else
              For Each participante In participantesOut


                ' The same participant objects are reused for every minute, so Id and IdAta are
                ' reset before each insert.
                participante.Id = 0
                participante.IdAta = ataAno.Id

                db.Insert(participante)
              Next
            End If
          Next

        Next

        ' apagar estrutura Outras
        db.DeleteById(Of AtasOutras_Estrutura)(idEstutura)
      Next


    End Using

  End Sub
#End Region

End Class
End Namespace
