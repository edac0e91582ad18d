' Splits each department in the Identidade database into one row per school year and moves each
' ata to the copy for the school year it falls in. Run only forwards the school key to the
' inherited MotherRun, and the migration itself lives in the overridden ChildRun. ChildRun uses
' one connection and one transaction for all the work. It backs up A_Atas, inserts copies of each
' department and its disciplinary groups for 2019 to 2024, and then repoints the atas through
' GetAnoLetivoAta.
Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports InovarMais.Avaliacoes.Model
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

    Friend Class Ident_2025002
        Inherits IdentHelper
        Implements IUpdateBD

        ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Identidade
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 01, 09, 15, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.002"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Basear se em próximo Update vai em ChildRun (com ef.executeUpdate ou execute2 com using)
        ''' Basear se em Funçoes para executar X ou Q com using Fora do ChidrRun
        ''' Em ChildRun esta protegido para ser executado Dentro do Using
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using connection = IdentDataConnection.DBFactory.OpenDbConnection
                ' Everything below runs only when this call returns True; otherwise the connection
                ' is just opened and closed.
                If connection.AddColumnIfNotExists(Of Departamento)(Function(x) x.AnoLetivo, Nothing, "", True) Then
                    'Se existia a coluna ja fizemos migração
                    Dim transaction = connection.BeginTransaction
                    Try
                        ' Keeps a copy of A_Atas before any ata is changed; SELECT INTO creates
                        ' A_Atas_Tmp itself, so that table must not exist yet.
                        connection.ExecuteSql("SELECT * INTO [dbo].[A_Atas_Tmp] FROM [dbo].[A_Atas]")

                        Dim listDepartamentos As List(Of Departamento) = connection.Select(Of Departamento)()
                        ' With no departments the sub leaves here without a Commit; the Finally
                        ' block still disposes the transaction.
                        If listDepartamentos Is Nothing OrElse Not listDepartamentos.Any Then Return

                        For Each d In listDepartamentos
                            Dim _d = d

                            ' Groups and atas are loaded while _d.Id still holds the original id,
                            ' before the year loop overwrites it.
                            Dim listDepartamentoGrupo = connection.SelectParam(Of DepartamentoGrupo)(Function(x) x.IdDepartamento = _d.Id)
                            Dim listAta = connection.SelectParam(Of Atas)(Function(x) x.IdDepartamento = _d.Id)
                            Dim dictNovo As New Dictionary(Of Integer, Integer)
                            Dim vetAno As Integer() = {2019, 2020, 2021, 2022, 2023, 2024}
                            For Each ano In vetAno
                                ' Id 0 makes the next Save insert a new row, and the Id read back
                                ' is stored per year, e.g. dictNovo(2022) holds the 2022 copy's
                                ' id.
                                _d.Id = 0
                                _d.AnoLetivo = ano
                                connection.Save(_d, "Migração 2025.002")
                                dictNovo(ano) = _d.Id
                                'Grupos Disciplinares 
                                If listDepartamentoGrupo IsNot Nothing AndAlso listDepartamentoGrupo.Any Then
                                    For Each gdc As DepartamentoGrupo In listDepartamentoGrupo
                                        Dim _gdc = gdc
                                        ' The same group objects are inserted again for every
                                        ' year, each time pointing at that year's new department.
                                        _gdc.Id = 0
                                        _gdc.IdDepartamento = _d.Id
                                        connection.Save(_gdc, "Migração 2025.002")
                                    Next
                                End If

                            Next

                            'Update Atas com o Id do Departamento Agora com o Ano Especifico

                            For Each item In listAta
                                Dim a As Atas = item
                                ' An ata dated March 2023 gives 2022 and moves to dictNovo(2022);
                                ' one dated October 2025 gives 2025, has no entry and keeps its
                                ' department.
                                Dim anoLetivoAta As Integer = GetAnoLetivoAta(a)
                                If anoLetivoAta < 2019 Then Continue For
                                If dictNovo.ContainsKey(anoLetivoAta) = False Then Continue For
                                Dim newIdDepar = dictNovo(anoLetivoAta)
                                If newIdDepar = a.IdDepartamento Then Continue For
                                a.IdDepartamento = newIdDepar
                                connection.Save(a, "Migração 2025.002")
                            Next

                        Next

                        transaction.Commit()
                    Catch ex As Exception
                        ' Any exception undoes every insert and reassignment and is not rethrown
                        ' to the caller.
                        transaction.Rollback()
                    Finally
                        If transaction IsNot Nothing Then transaction.Dispose()
                    End Try
                End If
            End Using
        End Sub

        ''' <summary>
        ''' Returns the year a school year starts in: September to December give the date's own
        ''' year, January to August the year before; a Nothing ata gives 0, which the caller skips.
        ''' </summary>
        Private Function GetAnoLetivoAta(ata As Atas) As Integer
            If ata Is Nothing Then Return 0
            Dim ano As Integer
            If ata.Data.Month >= 9 And ata.Data.Month <= 12 Then
                ano = ata.Data.Year
            Else
                ano = ata.Data.Year - 1
            End If
            Return ano
        End Function

        Private Class DepartamentoAnoLetivo
            Public Property IdDepartamentoAntigo As Integer
            Public Property IdDepartamentoNovo As Integer
            Public Property AnoLetivo As Integer
        End Class

    End Class
End Namespace
