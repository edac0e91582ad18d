' Creates the BlazorRequest and ApiUserSession tables from their ORM models and widens
' BlazorRequest.JsonPayload. It also adds IdUtilizadorEducacaoEspecial to DL54_Processo when that
' table exists. All of this runs on one connection opened in ChildRun, while Run forwards the
' school key to the inherited MotherRun.
Imports InovarMais.Core
Imports ServiceStack.OrmLite
Namespace LorroTix
#Region "Directorio-Tecnico"
    Class Ident_2024010 : Inherits IdentHelper : Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Ident
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2024, 9, 16, 12, 0, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2024.010"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            Using db = DBFactory.OpenDbConnection
                db.CreateTableIfNotExists(Of IdentOrmModel.BlazorRequest)
                db.CreateTableIfNotExists(Of IdentOrmModel.ApiUserSession)
                ' The check comes after creation, so on a normal run the table is present and the
                ' column becomes VARCHAR(MAX) whatever length the model set.
                If db.TableExists("BlazorRequest") Then
                    Dim sql = "ALTER TABLE BlazorRequest ALTER COLUMN JsonPayload VARCHAR(MAX)"
                    db.ExecuteSql(sql)
                End If
                ' DL54_Processo is not created here, so the column is added only on databases that
                ' already have that table; elsewhere this step is skipped.
                If db.TableExists("DL54_Processo") Then
                    db.AddColumnIfNotExists(Of IdentOrmModel.DL54_Processo)(Function(x) x.IdUtilizadorEducacaoEspecial, Nothing, "", True)
                End If
            End Using
        End Sub

    End Class
#End Region
End Namespace
