' Defines one update step for the Pessoal database that adds a single column. Run passes the
' school key to the inherited MotherRun, while ChildRun, an override of the base class, creates
' the column through CriaCampo. Bd, Version and CreatedOn identify the step through fixed values.
Namespace LorroTix
    ''' <summary>
    ''' Adds the MyBrivozaID column to the Pessoal table.
    ''' </summary>
    Friend Class Pessoal_2013388
        Inherits PessoalHelper
        Implements IUpdateBD

        Private _LogVersao As String = "Atualização 2013.388"

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Pessoal
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2025, 2, 7, 11, 35, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2013.388"
        End Function

        ''' <summary>
        ''' Performs no work of its own; pkEscola is passed to MotherRun unchanged.
        ''' </summary>
        Public Overloads Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Ignores pkEscola, so the column definition is the same for every school.
        ''' </summary>
        Public Overloads Overrides Sub ChildRun(ByVal pkEscola As Integer)

            ' Adds MyBrivozaID to Pessoal as VARCHAR(100), passing Nothing as the last argument.
            Call CriaCampo("MyBrivozaID", "Pessoal", "VARCHAR(100)", Nothing)

        End Sub

    End Class
End Namespace
