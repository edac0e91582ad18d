' Moves attachment links out of EmailEnviadoAnexos into a new EmailEnviadoAnexoPorEmail table. It
' then strips the moved columns from the old table, adds SHA1Hash and renames the table to
' EmailEnviadoAnexosComuns. Each step is guarded by a table or column check. The copy has to
' finish before the drops, because its query reads FK_EmailEnviado and NomeAnexo from the old
' table.
Imports ServiceStack.OrmLite
Imports LorroTix.ImagensOrmModel
Imports InovarMais
Imports InovarMais.Core.Shared

Namespace LorroTix
Friend Class Imagens_2020002
    Inherits ImagensHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return BdItem.Imagens
        End Get
    End Property
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2020, 4, 24, 15, 30, 0)
        End Get
    End Property

    Public Overrides Function Version() As String
        Return "2020.002"
    End Function

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)
        Using Db = ImagensDataConnection.DBFactory.OpenDbConnection()

            'Se não existir, deve criar e migrar tabela ...
            If Not Db.TableExists("EmailEnviadoAnexoPorEmail") Then
                'Cria a tabela e migrar anexos ...
                Db.CreateTableIfNotExists(Of EmailEnviadoAnexoPorEmail)()

                'Migra Anexos que haviam na Tabela ...
                Dim sql As String = "SET IDENTITY_INSERT EmailEnviadoAnexoPorEmail ON;insert into EmailEnviadoAnexoPorEmail (Pk_EmailEnviadoAnexoPorEmail, FK_EmailEnviado, FK_EmailEnviadoAnexo, NomeAnexo)" &
                    " (select A.PK_EmailEnviadoAnexo , PK_EmailEnviado FK_EmailEnviado, A.PK_EmailEnviadoAnexo ,A.NomeAnexo " &
                    " from {0}.dbo.E_EmailEnviado M join EmailEnviadoAnexos A on M.PK_EmailEnviado = A.FK_EmailEnviado " &
                    "union " &
                    "select A.PK_EmailEnviadoAnexo, M.FK_EmailEnviado, A.PK_EmailEnviadoAnexo,A.NomeAnexo " &
                    " from {0}.dbo.E_EmailApagado M join EmailEnviadoAnexos A on M.FK_EmailEnviado = A.FK_EmailEnviado" &
                 "); SET IDENTITY_INSERT EmailEnviadoAnexoPorEmail OFF;"
                ' Fills {0} with SubSonicHelper.DataBaseName.SubsonicProviderHelpers.Ident, the
                ' database part of the three-part names of E_EmailEnviado and E_EmailApagado.
                ' IDENTITY_INSERT lets each new row keep PK_EmailEnviadoAnexo as its key, and
                ' UNION drops rows that both selects return.
                sql = String.Format(sql, SubSonicHelper.DataBaseName.SubsonicProviderHelpers.Ident)

                ' Runs only when the new table was absent, so attachments are copied once. On a
                ' later run the table exists and the copy is skipped.
                Db.ExecuteSql(sql)
            End If

            ' On a rerun this block is skipped, because the old table is renamed at its end. Each
            ' column change is checked first, so an earlier run that stopped partway can be
            ' resumed.
            If Db.TableExists("EmailEnviadoAnexos") Then
                If Db.TableHasColumn("EmailEnviadoAnexos", "FK_EmailEnviado") Then
                    Db.ExecuteSql("alter table EmailEnviadoAnexos drop column FK_EmailEnviado")
                End If

                If Db.TableHasColumn("EmailEnviadoAnexos", "NomeAnexo") Then
                    Db.ExecuteSql("alter table EmailEnviadoAnexos drop column NomeAnexo")
                End If

                If Not Db.TableHasColumn("EmailEnviadoAnexos", "SHA1Hash") Then
                    Db.ExecuteSql("alter table EmailEnviadoAnexos add SHA1Hash varchar(255) NULL")
                End If

                ' Rename da Tabela ..., para ficar clara a sua natureza ...
                If Db.TableExists("EmailEnviadoAnexos") Then
                    Db.ExecuteSql("EXEC sp_rename 'EmailEnviadoAnexos', 'EmailEnviadoAnexosComuns'")
                End If
            End If
        End Using
    End Sub
End Class
End Namespace
