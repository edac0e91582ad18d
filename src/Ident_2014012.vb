' Adds IBAN and SWIFT_BIC columns to I_identAluno in the INOVAR_MAIS database and fills them from
' each student's NIB. Run passes the school key to the inherited MotherRun. ChildRun calls
' CriaCampo for each column and runs the matching shared fill routine only when that call returns
' True. ColocaIBAN builds the IBAN text from NIB, and ColocaSWIFT maps the first four characters
' of NIB to a fixed BIC code.
Imports InovarMais.Core

Namespace LorroTix
    Class Ident_2014012
        Inherits IdentHelper
        Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.INOVAR_MAIS
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New DateTime(2014, 09, 03, 15, 20, 00)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' When CriaCampo returns False, the fill is skipped and any existing IBAN values stay
            ' as they are.
            If CriaCampo("IBAN", "I_identAluno", BDs.DataType.VARCHAR_50, Nothing) Then
                ColocaIBAN()
            End If
            If CriaCampo("SWIFT_BIC", "I_identAluno", BDs.DataType.VARCHAR_50, Nothing) Then
                ColocaSWIFT()
            End If
        End Sub

        Private Shared Sub ColocaIBAN()
            Dim query As String = ""
            ' Strips dots and dashes and prefixes 'PT50', so NIB '0035.0001-23' becomes
            ' 'PT500035000123'. Rows with a NULL or empty NIB are left untouched.
            query = "UPDATE I_identAluno SET IBAN = 'PT50' + REPLACE(REPLACE(NIB, '.', ''), '-', '') WHERE (NIB IS NOT NULL) AND (NIB <> '')"
            SQL.X([Shared].BdItem.INOVAR_MAIS, query, SQL.EmptyParam)
        End Sub
        Private Shared Sub ColocaSWIFT()
            Dim query As String = ""
            ' All statements reach the server in one SQL.X call. The listed prefixes are all
            ' distinct, so each row matches at most one statement and the order does not matter.
            ' Prefixes are compared with NIB as stored, punctuation included, and rows with an
            ' unlisted prefix keep their SWIFT_BIC.
            query = "UPDATE I_identAluno SET SWIFT_BIC = 'CGDIPTPL' WHERE  LEFT(NIB, 4) = '0035'; "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'BESCPTPL' WHERE  LEFT(NIB, 4) = '0007'; "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'TOTAPTPL' WHERE  (LEFT(NIB, 4) = '0030') OR (LEFT(NIB, 4) = '0018'); "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'BCOMPTPL' WHERE  (LEFT(NIB, 4) = '0033') OR (LEFT(NIB, 4) = '0078'); "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'BBPIPTPL' WHERE  (LEFT(NIB, 4) = '0027') OR (LEFT(NIB, 4) = '0010'); "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'BNIFPTPL' WHERE  (LEFT(NIB, 4) = '0038') OR (LEFT(NIB, 4) = '0063'); "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'CCCMPTPL' WHERE  (LEFT(NIB, 4) = '0045') OR (LEFT(NIB, 4) = '0098') OR (LEFT(NIB, 4) = '0097'); "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'BARCPTPL' WHERE  LEFT(NIB, 4) = '0032'; "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'BBVAPTPL' WHERE  LEFT(NIB, 4) = '0019'; "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'BCOMPTPL' WHERE  LEFT(NIB, 4) = '0023'; "
            query &= "UPDATE I_identAluno SET SWIFT_BIC = 'MPIOPTPL' WHERE  LEFT(NIB, 4) = '0036' "
            SQL.X([Shared].BdItem.INOVAR_MAIS, query, SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2014.012"
        End Function
    End Class
End Namespace
