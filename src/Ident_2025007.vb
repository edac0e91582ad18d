Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports InovarMais.Avaliacoes.Model
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix

    Friend Class Ident_2025007
        Inherits IdentHelper
        Implements IUpdateBD

        ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Identidade
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 02, 18, 14, 45, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.007"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' Basear se em próximo Update vai em ChildRun (com ef.executeUpdate ou execute2 com using)
        ''' Basear se em Funçoes para executar X ou Q com using Fora do ChidrRun
        ''' Em ChildRun esta protegido para ser executado Dentro do Using
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' 2025.008 later copies this column into D_EEConsentimento and renames it to
            ' CodigoConsentimentoUnUsed.
            CriaCampo("CodigoConsentimento", "D_EncarregadoEducacao", BDs.DataType.VARCHAR_100, Nothing)
            CriaCampo("PlataformaConsentimento", "D_EncarregadoEducacao", BDs.DataType.VARCHAR_2000, Nothing)
            ' Backfills rows that existed before the column was added. The "is null" filter leaves
            ' values already set, so a rerun changes nothing. It must stay after the CriaCampo
            ' that creates the column.
            SQL.X(BdItem.Identidade, "update D_EncarregadoEducacao set PlataformaConsentimento = 'INOVARALUNOS' where PlataformaConsentimento is null", SQL.EmptyParam)
            CriaCampo("CodigoEnquadramento", "D_EncarregadoEducacao", BDs.DataType.VARCHAR_100, Nothing)
        End Sub

    End Class
End Namespace
