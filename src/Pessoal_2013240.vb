' Adds the table D_ReactEixo to the Pessoal database for version "2013.240", seeds it, and gives
' PessoalReact an FK_ReactEixo column. After the usual Versao check, ChildRun creates the table
' and reads it back. It inserts four rows with Tipo '1' to '4' only if the table is empty, then
' adds FK_ReactEixo to PessoalReact with "1" as the default argument. PessoalReact comes from the
' 2013.239 update, whose CreatedOn is earlier.
Imports InovarMais.Core

Namespace LorroTix
Friend Class Pessoal_2013240
    Inherits PessoalHelper
    Implements IUpdateBD

#Region "Upd Methods"

    Private _LogVersao As String = "Atualização 2013.240"

#End Region


    Public Overrides Function Version() As String
        Return "2013.240"
    End Function

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Pessoal
        End Get
    End Property

    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            Return New DateTime(2021, 11, 11, 17, 20, 0)
        End Get
    End Property

    Public Sub Run(ByVal pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Pessoal
        Dim sql As String
        sql = "SELECT PK_Versao FROM Versao WHERE (Ver = '" & Version() & "') GROUP BY PK_Versao"
        'Caso existe a versão, sai fora
        Dim dados As DataTable = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        If dados.Rows.Count > 0 Then Exit Sub
        'Versão não existe, atualizar

        Dim novaTabela As New System.Collections.Generic.Dictionary(Of String, String)
        novaTabela.Add("FK_Escola", "INT") 'PK da escola actual
        novaTabela.Add("Tipo", "VARCHAR(50)") '1234
        novaTabela.Add("Descricao", "VARCHAR(500)")
        CriaTabela("D_ReactEixo", novaTabela, "PK_ReactEixo")

        sql = "SELECT * FROM D_ReactEixo"
        dados = InovarMais.Core.SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)

        ' The emptiness test keeps a repeated run from seeding duplicates. If the table already
        ' holds any row, even an unrelated one, none of the four rows are inserted.
        If dados.Rows.Count = 0 Then
            ' All four INSERTs go out as one semicolon-separated batch through SQL.X, with
            ' FK_Escola 1 and _LogVersao as both creator and modifier. They also name CreatedON,
            ' CreatedBy, ModifiedON and ModifiedBY, which the column map does not list, so the
            ' batch relies on the table already holding those columns.
            sql = "INSERT INTO D_ReactEixo (FK_Escola, Tipo, Descricao, CreatedON, CreatedBy, ModifiedON, ModifiedBY) VALUES (1, '1', 'Incremento dos créditos horários', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "'); "
            sql += "INSERT INTO D_ReactEixo (FK_Escola, Tipo, Descricao, CreatedON, CreatedBy, ModifiedON, ModifiedBY) VALUES (1, '2', 'Plano de Desenvolvimento Pessoal Social e Comunitário', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "'); "
            sql += "INSERT INTO D_ReactEixo (FK_Escola, Tipo, Descricao, CreatedON, CreatedBy, ModifiedON, ModifiedBY) VALUES (1, '3', 'Tutorias', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "'); "
            sql += "INSERT INTO D_ReactEixo (FK_Escola, Tipo, Descricao, CreatedON, CreatedBy, ModifiedON, ModifiedBY) VALUES (1, '4', 'Equipas Multidisciplinares de Apoio à Educação Inclusiva', GETDATE(), '" + _LogVersao + "', GETDATE(), '" + _LogVersao + "') "
            InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Pessoal, sql, InovarMais.Core.SQL.EmptyParam)
        End If

        CriaCampo("FK_ReactEixo", "PessoalReact", "INT NULL", "1")

    End Sub


End Class
End Namespace
