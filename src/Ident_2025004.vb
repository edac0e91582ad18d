' Repoints each A_Atas row to the department row of the school year its date falls in, matching
' departments by Designacao. All departments and atas are read first, the table is copied once
' into A_Atas_Tmp, and each changed ata is saved inside one transaction that is committed only
' after the whole loop.
Imports ServiceStack.OrmLite

Namespace LorroTix
Friend Class Ident_2025004
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MSSQL
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 1, 10, 23, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2025.004"
    End Function

    ''' <summary>
    ''' Shadows hides the base member of the same name; this IUpdateBD entry passes pkEscola
    ''' straight to MyBase.MotherRun.
    ''' </summary>
    Public Shadows Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using db As IDbConnection = DBFactory.OpenDbConnection()
            Using transaction = db.BeginTransaction()
                Try
                    Dim departamentos As List(Of IdentOrmModel.Departamento) = db.Select(Of IdentOrmModel.Departamento)()
                    If departamentos Is Nothing OrElse departamentos.Any() = False Then Return
                    Dim atas As List(Of IdentOrmModel.Atas) = db.SelectParam(Of IdentOrmModel.Atas)(Function(x) x.IdDepartamento > 0)
                    ' Empty inputs return before any write, so the copy is made only when there is
                    ' work to do.
                    If atas Is Nothing OrElse atas.Any() = False Then Return
                    If db.TableExists("A_Atas_Tmp") = False Then
                        ' The copy is made only if the table is absent, so a rerun keeps the first
                        ' copy.
                        db.ExecuteSql("SELECT * INTO [dbo].[A_Atas_Tmp] FROM [dbo].[A_Atas]")
                    End If
                    For Each ata In atas
                        Dim anoLetivo As Integer = GetAnoLetivoAta(ata)
                        If anoLetivo < 2019 Then Continue For
                        Dim dep = departamentos.Find(Function(x) x.Id = ata.IdDepartamento)
                        If dep Is Nothing Then Continue For
                        If dep.AnoLetivo = anoLetivo Then Continue For
                        ' Example: an ata in month 10 of 2021 on a department with AnoLetivo 2020
                        ' moves to the 2021 department with the same Designacao. If there is no
                        ' such department, it keeps its current one.
                        Dim departamentoAno = departamentos.Find(Function(x) x.Designacao = dep.Designacao AndAlso x.AnoLetivo = anoLetivo)
                        If departamentoAno Is Nothing Then Continue For
                        ata.IdDepartamento = departamentoAno.Id
                        db.Save(ata, "Migração 2025.004")
                    Next
                    transaction.Commit()
                Catch ex As Exception
                    ' The exception is not rethrown, so the ata changes are undone and the step
                    ' still ends without error.
                    transaction.Rollback()
                End Try
            End Using
        End Using
    End Sub

    Private Function GetAnoLetivoAta(ata As IdentOrmModel.Atas) As Integer
        If ata Is Nothing Then Return 0
        ' Months 9 to 12 keep the calendar year, and the others give the year before: month 3 of
        ' 2022 gives 2021. A null ata gives 0, which the caller skips as below 2019.
        Return If(ata.Data.Month >= 9 And ata.Data.Month <= 12, ata.Data.Year, ata.Data.Year - 1)
    End Function

End Class
End Namespace
