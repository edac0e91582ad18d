Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016015

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    ''' <summary>
    ''' Targets BdItem.BD, as the other steps here do.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    ''' <summary>
    ''' The fixed timestamp for this step, rebuilt as a new value on each read.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 08, 24, 18, 40, 0)
        End Get
    End Property

    ''' <summary>
    ''' Hands the school key to MotherRun in the base class.
    ''' </summary>
    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' VB names ignore case, so bd inside refers to the Bd property and the insert goes to
    ''' BdItem.BD. The value is written inline, so SQL.EmptyParam passes no parameters.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        ' Nothing checks for an existing 'Outro' first, so every run inserts another row with that
        ' descricao unless the table rejects duplicates.
        SQL.X(bd, "insert into u_parentesco (descricao) values('Outro') ", SQL.EmptyParam)
    End Sub

    ''' <summary>
    ''' The version label for this step, matching the digits of the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2016.015"
    End Function
End Class
End Namespace
