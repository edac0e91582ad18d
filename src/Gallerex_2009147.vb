' Update step for the Gallerex database that changes two D_Log columns to TEXT. ChildRun holds the
' schema change, the properties name the step and its target database, and Run passes the school
' key to the inherited MotherRun.
Imports System.Data.SqlClient
Imports InovarMais.Core
Imports InovarMais.Core.Extensions.Data
Imports InovarMais.Core.Shared
Imports i9.Enumerados

Namespace LorroTix
Partial Class Gallerex_2009147
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The batch holds both ALTER statements in one string with no parameters, so it uses no
        ' values and pkEscola is ignored.
        SQL.X([Shared].BdItem.Gallerex, "ALTER TABLE D_Log ALTER COLUMN ValorInicial TEXT; ALTER TABLE D_Log ALTER COLUMN Alteracoes TEXT", SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        Return "2009.147"
    End Function

    Public ReadOnly Property Bd() As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Gallerex
        End Get
    End Property

    Public ReadOnly Property CreatedOn() As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 08, 19, 10, 35, 00)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

End Class

End Namespace
