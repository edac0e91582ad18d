Imports ServiceStack.OrmLite
Imports LorroTix.IdentOrmModel
Imports InovarMais.Avaliacoes.Model
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports LorroTix.DataAcessFactorys

Namespace LorroTix

    Friend Class Ident_2025001
        Inherits IdentHelper
        Implements IUpdateBD

        ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Identidade
            End Get
        End Property

        ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2025, 01, 02, 15, 30, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2025.001"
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
            ' Both tables get the same two nullable INT columns, so existing rows need no default
            ' and keep NULL. The type is given as a raw "INT NULL" string, unlike the BDs.DataType
            ' values used in the other updates.
            CriaCampo("Fk_GrupoOpcaoDisciplinar", "D_HabilitacoesArtistico", "INT NULL", Nothing)
            CriaCampo("Fk_GrupoOpcaoDisciplinar", "D_HabilitacoesDisciplinasNotasArt", "INT NULL", Nothing)
            CriaCampo("Fk_TipoDisciplina", "D_HabilitacoesArtistico", "INT NULL", Nothing)
            CriaCampo("Fk_TipoDisciplina", "D_HabilitacoesDisciplinasNotasArt", "INT NULL", Nothing)
        End Sub

    End Class
End Namespace
