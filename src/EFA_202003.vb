' Inserts four course rows into c_curso, 'A1 - PFOL', 'A2 - PFOL', 'B1 - PFOL' and 'B2 - PFOL',
' each with empty Niveis and NomeDisciplinaExtra and zeros in profissional, opcoes and
' cargahorariadisciplinaextra. EFA_202004 later renames exactly these designations to the '- PLA'
' form.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class EFA_202003
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.InovarMais
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2021, 4, 28, 15, 35, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Nothing here checks for an existing row with the same designacao, so a second run adds
        ' duplicates, which EFA_202004 would then rename along with the originals.
        SQL.X(BdItem.InovarMais, "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, cargahorariadisciplinaextra) values ('A1 - PFOL','', 0, 0, '',0)", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, cargahorariadisciplinaextra) values ('A2 - PFOL','', 0, 0, '',0)", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, cargahorariadisciplinaextra) values ('B1 - PFOL','', 0, 0, '',0)", SQL.EmptyParam)
        SQL.X(BdItem.InovarMais, "insert into c_curso (designacao, niveis, profissional, opcoes, nomedisciplinaextra, cargahorariadisciplinaextra) values ('B2 - PFOL','', 0, 0, '',0)", SQL.EmptyParam)
    End Sub

    Public Overrides Function Version() As String
        Return "2020.003"
    End Function

End Class
End Namespace
