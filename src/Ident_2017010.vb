' Schema step that gives the CurrentId column of dbo.SisoDbIdentities a default of 0.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Ident_2017010
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Escola
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 09, 22, 15, 00, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        Me.MotherRun(pkEscola)
    End Sub
    Public Overrides Sub ChildRun(pkEscola As Integer)
        'alter default
        Dim Comando As String
        ' The INFORMATION_SCHEMA test passes only when that column exists and has no default. So
        ' the ALTER is skipped when the table or column is missing or a default is already set,
        ' and a rerun does nothing.
        Comando = "IF EXISTS(SELECT * FROM INFORMATION_SCHEMA.COLUMNS WHERE table_name='SisoDbIdentities' AND column_name='CurrentId' AND Table_schema='dbo' AND column_default IS NULL)BEGIN   ALTER TABLE dbo.SisoDbIdentities ADD DEFAULT 0 FOR [CurrentId] END"
        SQL.X(InovarMais.Core.Shared.BdItem.Escola, Comando, SQL.EmptyParam)


    End Sub

    Public Overrides Function Version() As String
        Return "2017.010"
    End Function
End Class
End Namespace
