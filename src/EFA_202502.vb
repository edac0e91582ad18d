' Brings the EFA database to version 2025.002 by turning IdModuloProprio, added in 2025.001, into
' a non-null INT that defaults to 0. EFA_MatriculaModulo and EFA_TurmaModulo each get one SQL
' Server batch on a single connection. Run passes control to the inherited MotherRun.
Imports InovarMais
Imports InovarMais.Core.Shared
Imports ServiceStack.OrmLite

Namespace LorroTix
' ==========================================+
' 2025.002
Class EFA_202502
    Inherits EFAHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.EFA
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2025, 12, 19, 18, 0, 0)
        End Get
    End Property

    Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        Using Db = EFADataConnection.DBFactory.OpenDbConnection
            ' The UPDATE must come first, because SQL Server refuses ALTER COLUMN ... NOT NULL
            ' while any row still holds NULL. A NULL becomes 0 and other values stay as they are.
            ' Nothing checks whether the named DF_ constraint already exists, so it must be absent
            ' when this runs.
            Db.ExecuteSql("UPDATE EFA_MatriculaModulo SET IdModuloProprio = 0 WHERE IdModuloProprio IS NULL; 
ALTER TABLE EFA_MatriculaModulo ADD CONSTRAINT DF_EFA_MatriculaModulo_IdModuloProprio DEFAULT 0 FOR IdModuloProprio; 
ALTER TABLE EFA_MatriculaModulo ALTER COLUMN IdModuloProprio INT NOT NULL;")

            ' Same three steps in the same order as for EFA_MatriculaModulo, with a constraint
            ' name of its own.
            Db.ExecuteSql("UPDATE EFA_TurmaModulo SET IdModuloProprio = 0 WHERE IdModuloProprio IS NULL; 
ALTER TABLE EFA_TurmaModulo ADD CONSTRAINT DF_EFA_TurmaModulo_IdModuloProprio DEFAULT 0 FOR IdModuloProprio; 
ALTER TABLE EFA_TurmaModulo ALTER COLUMN IdModuloProprio INT NOT NULL;")

        End Using

    End Sub

    Public Overrides Function Version() As String
        Return "2025.002"
    End Function
End Class
End Namespace
