' Adds IBAN and SWIFT_BIC columns to F_Fornecedor and fills them from each row's NIB. IBAN is
' built from the whole NIB and SWIFT_BIC from its first four characters, in two separate
' executions on CP.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

Friend Class Ident_2014011
    Inherits IdentHelper
    Implements IUpdateBD

    Public Sub New()

    End Sub

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.CP
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2014, 9, 2, 9, 20, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' Both columns are created with a default of an empty string. Rows keep that value when
        ' their NIB is blank or when its prefix matches none of the cases below.
        CriaCampo("IBAN", "F_Fornecedor", "VARCHAR(50)", "''")
        CriaCampo("SWIFT_BIC", "F_Fornecedor", "VARCHAR(50)", "''")

        ' Dots and dashes are removed before 'PT50' is put in front. For example, NIB
        ' '1234.5678-90' gives IBAN 'PT501234567890'.
        Dim query As String = "UPDATE F_Fornecedor SET IBAN = 'PT50' + REPLACE(REPLACE(NIB, '.', ''), '-', '') WHERE (NIB IS NOT NULL) AND (NIB <> '')"

        SQL.X(BdItem.CP, query, SQL.EmptyParam)

        ' The prefix statements are joined with semicolons and sent as one batch. Each one matches
        ' a different prefix, so their order does not change the result, and some prefixes share
        ' the same code.
        query = "UPDATE F_Fornecedor SET SWIFT_BIC = 'CGDIPTPL' WHERE  LEFT(NIB, 4) = '0035'; "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'BESCPTPL' WHERE  LEFT(NIB, 4) = '0007'; "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'TOTAPTPL' WHERE  (LEFT(NIB, 4) = '0030') OR (LEFT(NIB, 4) = '0018'); "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'BCOMPTPL' WHERE  (LEFT(NIB, 4) = '0033') OR (LEFT(NIB, 4) = '0078'); "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'BBPIPTPL' WHERE  (LEFT(NIB, 4) = '0027') OR (LEFT(NIB, 4) = '0010'); "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'BNIFPTPL' WHERE  (LEFT(NIB, 4) = '0038') OR (LEFT(NIB, 4) = '0063'); "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'CCCMPTPL' WHERE  (LEFT(NIB, 4) = '0045') OR (LEFT(NIB, 4) = '0098') OR (LEFT(NIB, 4) = '0097'); "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'BARCPTPL' WHERE  LEFT(NIB, 4) = '0032'; "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'BBVAPTPL' WHERE  LEFT(NIB, 4) = '0019'; "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'BCOMPTPL' WHERE  LEFT(NIB, 4) = '0023'; "
        query &= "UPDATE F_Fornecedor SET SWIFT_BIC = 'MPIOPTPL' WHERE  LEFT(NIB, 4) = '0036' "

        SQL.X(BdItem.CP, query, SQL.EmptyParam)

    End Sub

    Public Overrides Function Version() As String
        Return "2014.011"
    End Function


End Class

End Namespace
