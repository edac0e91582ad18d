Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014015
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                ' Ties this update to the INOVAR_MAIS database item.
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' A fixed timestamp rather than the current time, so every call reports the same
                ' creation moment.
                Return New DateTime(2014, 11, 07, 11, 10, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            ' Hands off to the inherited MotherRun instead of calling ChildRun directly, passing
            ' the school key through unchanged.
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Widens Observ to VARCHAR(1000), passed as literal type text. Ident_2015002 widens
            ' the same column again to VARCHAR_8000.
            AlterarTamanhoCampoNaTabela("I_IdentAluno", "Observ", "VARCHAR(1000)")
        End Sub

        Public Overrides Function Version() As String
            ' Mirrors the class name's digits, written as the year, a dot, then the three-digit
            ' sequence.
            Return "2014.015"
        End Function
    End Class
End Namespace
