Imports System.Runtime.CompilerServices
Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports LorroTix.IdentOrmModel
Imports System.Linq.Expressions
Imports System.Data.SqlClient

Namespace LorroTix
Class Ident_2023018
    Inherits IdentHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            Return BDs.BdProprio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' Later than the scripts up to 2023.017 by both timestamp and version string.
            Return New Date(2023, 9, 19, 17, 20, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2023.018"
    End Function

    Public Overloads Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' Delegates to MotherRun, as in every script here.
        Me.MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is passed in but not used. The argument order (field, table, type, default) is the
    ''' same as in 2023.006 and 2023.009.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' TipoAtividade is added to I_Encarregado with INT_NULL_ZERO and no default value passed.
        Me.CriaCampo("TipoAtividade", "I_Encarregado", BDs.DataType.INT_NULL_ZERO, Nothing)
    End Sub
End Class
End Namespace
