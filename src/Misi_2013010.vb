' Schema update step for the Planeamento database. When Run is called through MotherRun, it
' inserts two fixed rows into cursos_ufcd.
Imports InovarMais
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2013010

    Inherits MisiHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The two inserts are joined into one batch separated by semicolons. The numeric columns
        ' (codigoufcd, cargahorariaunidade, codigoreferencia, codigoarea, nivel) are written
        ' unquoted. The text columns are literals. The createdon value comes from GETDATE() on the
        ' server at run time, not from the client. No existence check is made, so running this
        ' batch again adds the same two rows a second time.
        Dim query As String = "insert into cursos_ufcd (codigoufcd, ufcd, cargahorariaunidade, codigoreferencia, codigoarea, area, referencial, nivel, componente, createdon) " +
                            "values (3487, 'Língua francesa - informação', 50, 812187, 812, 'Turismo e Lazer', 'Técnico/a de Agências de Viagens e Transportes', 4, 'Tecnológica', GETDATE()); " +
                            "insert into cursos_ufcd (codigoufcd, ufcd, cargahorariaunidade, codigoreferencia, codigoarea, area, referencial, nivel, componente, createdon) " +
                            "values (3493, 'Atendimento - francês técnico', 50, 812187, 812, 'Turismo e Lazer', 'Técnico/a de Agências de Viagens e Transportes', 4, 'Tecnológica', GETDATE()); "

        ' The whole batch goes to SQL.X in one call against Planeamento.
        Call SQL.X(Core.Shared.BdItem.Planeamento, query, SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        Return "2013.010"
    End Function

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return Core.Shared.BdItem.Planeamento
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 2, 11, 18, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MyBase.MotherRun(pkEscola)
    End Sub

End Class
End Namespace
