' Prepares the DL54 tables of the Ident database and back-fills one reference column. It creates
' the fundamentacao table from its OrmLite model if absent, adds IdMedida to two acomodacao tables
' and DisponivelDocentes to one, then sets IdMedida with two raw SQL updates. The columns must be
' added first, because both updates read and write IdMedida on the same connection.
Imports SubSonic.Repository
Imports InovarMais.Core
Imports InovarMais.Core.SQL
Imports InovarMais.Core.Exceptions
Imports InovarMais.Core.Shared
Imports LorroTix.QueryObjects

Imports LorroTix.IdentOrmModel
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2020017
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        Using db = IdentDataConnection.DBFactory.OpenDbConnection

            If Not db.TableExists("DL54_FundamentacaoAlunoDisciplina") Then
                db.CreateTableIfNotExists(Of LorroTix.IdentOrmModel.DL54_FundamentacaoAlunoDisciplina)()
            End If

            db.AddColumnIfNotExists(Of DL54_AcomodacaoCategoria)(Function(x) x.IdMedida, Nothing, "", True)
            db.AddColumnIfNotExists(Of DL54_Acomodacao)(Function(x) x.IdMedida, Nothing, "", True)
            ' Unlike the IdMedida adds, which pass "" and True, this call passes "1" and False.
            db.AddColumnIfNotExists(Of DL54_Acomodacao)(Function(x) x.DisponivelDocentes, Nothing, "1", False)

            ' Each category row takes the Id of the DL54_Medida row in the same AnoLetivo with
            ' CodigoInterno=2. Rows whose IdMedida is already non-zero are left alone, so a rerun
            ' touches only rows that are still null or 0.
            Dim strSQL = "update ac SET ac.IdMedida = m.Id from DL54_AcomodacaoCategoria ac join DL54_Medida m on ac.AnoLetivo = m.AnoLetivo and m.CodigoInterno=2 where (ac.IdMedida is null OR ac.IdMedida = 0)"

            db.ExecuteSql(strSQL)

            ' Same join and filter, applied to DL54_Acomodacao instead of the category table.
            strSQL = "update ac SET ac.IdMedida = m.Id from DL54_Acomodacao ac join DL54_Medida m on ac.AnoLetivo = m.AnoLetivo and m.CodigoInterno=2 where (ac.IdMedida is null OR ac.IdMedida = 0)"

            db.ExecuteSql(strSQL)

        End Using
    End Sub


    Public Overrides Function Version() As String
        Return "2020.017"
    End Function


    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.Ident
        End Get
    End Property


    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 10, 29, 12, 00, 00)
        End Get
    End Property

End Class
End Namespace
