' Adds the discipline with code 22236 to DisciplinasMISI on the Hub database. Run passes control
' to the inherited MotherRun, and ChildRun builds the insert text and hands it to the core SQL
' helper.
Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
    Friend Class Misi_2020006
        Inherits MisiHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2020.006"
        End Function

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 8, 13, 15, 0, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            ' Only Sec_Regular_CursosCH is marked 'x'; every other flag column and both user
            ' columns get empty strings, while CreatedOn and ModifiedOn take the server's current
            ' time from GetDate().
            Dim sql As String = "INSERT INTO [dbo].[DisciplinasMISI]([CodDisc],[Disciplina],[TemParametro],[Observacoes],[PreEscolar],[BasReg1C],[BasReg2C],[BasReg3C],[BasRec1C],[BasRec2C],[BasRec3C],[Sec_Regular_CursosGeral],[Sec_Regular_CursosCH],[Sec_Regular_CursosTecnologicos],[Sec_Regular_Artistico],[Sec_PlanosProprios],[Sec_Profissional],[Sec_Recorrente_CursosCH],[Sec_Recorrente_CursosTecnologicos],[Sec_Recorrente_Artistico],[CEF],[EFA],[Artistico_Musica],[Artistico_Danca],[CET],[CreatedOn],[CreatedBy],[ModifiedOn],[ModifiedBy],[BasVocacional],[Sec_Artistico_ArtesVisuaisEAudioVisuais],[Sec_Artistico_Musica],[Sec_Artistico_Danca],[Sec_Recorrente_ArtesVisuaisEAudioVisuais],[Sec_Vocacional]) VALUES(22236,'Língua Estrangeira III - Mandarim','','','','','','','','','','','x','','','','','','','','','','','','',GetDate(),'',GetDate(),'','','','','','','');"

            ' The local variable sql hides the SQL class name here, because Visual Basic ignores
            ' case, so the class is reached through its full namespace.
            InovarMais.Core.SQL.X(BdItem.Hub, sql, InovarMais.Core.SQL.EmptyParam)

        End Sub
    End Class
End Namespace
