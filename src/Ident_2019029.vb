' Widens two text columns of D_ComentariosPlanoTurma to VARCHAR(MAX) as an Ident database update.
Imports InovarMais.Core
Imports InovarMais.Core.[Shared]
Imports LorroTix
Imports ServiceStack.OrmLite

Namespace LorroTix
Class Ident_2019029
    Inherits IdentHelper
    Implements IUpdateBD
    Shadows ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2019, 12, 5, 18, 0, 0)
        End Get
    End Property
    ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Ident
        End Get
    End Property

    Public Overrides Function Version() As String
        'Apenas 1 Update por dia!!
        Return "2019.029"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Overrides Sub ChildRun(pkEscola As Integer)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection()
            ' Unlike the other column changes in these updates, these statements run without a
            ' TableExists check, so D_ComentariosPlanoTurma must already exist or the ALTER TABLE
            ' fails.
            db.ExecuteSql("ALTER TABLE D_ComentariosPlanoTurma ALTER COLUMN DadosTabela VARCHAR(MAX);")
            db.ExecuteSql("ALTER TABLE D_ComentariosPlanoTurma ALTER COLUMN DadosTabelaAlunos VARCHAR(MAX);")
        End Using
    End Sub
End Class
End Namespace
