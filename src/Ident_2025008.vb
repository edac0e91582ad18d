' Moves consent codes from the CodigoConsentimento column of D_EncarregadoEducacao into a new
' EEConsentimento table, with each row tagged by the application it came from. Rows come from the
' Identidade database first and then, when it can be reached, from the InovarMais database. The
' copy runs only in the call that creates the table. After the connection closes, the old column
' is always renamed to CodigoConsentimentoUnUsed.
Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports LorroTix.DataAcessFactorys
Imports InovarMais.Avaliacoes.Model
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared

Namespace LorroTix

    Friend Class Ident_2025008
        Inherits IdentHelper
        Implements IUpdateBD

        ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Identidade
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 02, 28, 14, 45, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.008"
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
                ' The table's absence makes the copy one-time: once it exists, later runs skip
                ' straight to the rename.
                If Not connection.TableExists("D_EEConsentimento") Then
                    connection.CreateTableIfNotExists(Of EEConsentimento)()

                    ' The isnull filter leaves out both NULL and empty codes, so only real codes
                    ' are copied.
                    Dim dt As DataTable = SQL.Q(BdItem.Identidade, "select PK_EncarregadoEducacao, CodigoConsentimento from D_EncarregadoEducacao where isnull(CodigoConsentimento, '') <> ''")
                    Dim list As New List(Of EEConsentimento)
                    For Each row As DataRow In dt.Rows
                        Dim idEE As Integer = DataRows.Try(row, "PK_EncarregadoEducacao", 0)
                        Dim codigo As String = DataRows.Try(row, "CodigoConsentimento")
                        Dim e As New EEConsentimento
                        e.IdEE = idEE
                        e.CodigoConsentimento = codigo
                        ' AppItem records the source database, so codes from both sources can
                        ' share the one table.
                        e.AppItem = BdItem.InovarAlunos
                        list.Add(e)
                    Next
                    If list.Any Then ConsentimentoFactory.Save(list, "Update")

                    ' The InovarMais copy is optional; if that database is unreachable or its
                    ' query fails, only the Identidade codes are kept.
                    If SQL.CanConnectTo(BdItem.InovarMais) Then
                        Try
                            Dim dt2 As DataTable = SQL.Q(BdItem.InovarMais, "select PK_EncarregadoEducacao, CodigoConsentimento from D_EncarregadoEducacao where isnull(CodigoConsentimento, '') <> ''")
                            Dim list2 As New List(Of EEConsentimento)
                            For Each row As DataRow In dt2.Rows
                                Dim idEE As Integer = DataRows.Try(row, "PK_EncarregadoEducacao", 0)
                                Dim codigo As String = DataRows.Try(row, "CodigoConsentimento")
                                Dim e As New EEConsentimento
                                e.IdEE = idEE
                                e.CodigoConsentimento = codigo
                                e.AppItem = BdItem.InovarMais
                                list2.Add(e)
                            Next
                            If list2.Any Then ConsentimentoFactory.Save(list2, "Update")
                        Catch ex As Exception
                            'pode não existir coluna
                        End Try
                    End If
                End If

            End Using
            ' This step runs outside the Using and on every run. It must stay after the Identidade
            ' query, which selects CodigoConsentimento by its old name.
            AlteraNomeCampoNaTabela("D_EncarregadoEducacao", "CodigoConsentimento", "CodigoConsentimentoUnUsed")
        End Sub

    End Class
End Namespace
