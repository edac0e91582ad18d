Imports System.Data.SqlClient

Namespace LorroTix.DALPESSOAL
    ''' <summary>
    ''' Reference rows that the MISI export maps to: bonds (ME_Acessos), positions and situations
    ''' (ME_CargoSituacao_PD, ME_Situacao_PD) and parishes (ME_Freguesias) of the Pessoal database.
    ''' Each insert happens only when the row is missing.
    ''' </summary>
    Public Class ActualizacoesMISI

        ''' <summary>
        ''' True when the query returns at least one row on the Pessoal connection; each insert
        ''' below calls it first and skips the insert when a row exists.
        ''' </summary>
        Private Shared Function Existe(texto As String, ParamArray ps As SqlParameter()) As Boolean
            Return SQL.Q(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, texto, ps).Rows.Count > 0
        End Function

        ''' <summary>
        ''' Runs a statement on the Pessoal connection without reading any result.
        ''' </summary>
        Private Shared Sub Executa(texto As String, ParamArray ps As SqlParameter())
            SQL.X(SubSonicHelper.ConnString.SubsonicProviderHelpers.Pessoal, texto, 30, ps)
        End Sub

        ''' <summary>A bond without a MISI code (CodigoMISI stays NULL).</summary>
        Public Shared Sub CriaNovoVinculoSemCodMisi(codVinc As Integer, vinculoIlhas As String, abreviatura As String, vinculoContinente As String, descricaoMISI As String)
            ' A match is on CodVinc alone, so an existing bond keeps its stored names even when
            ' the arguments differ.
            If Existe("SELECT PK_MEAcessos FROM ME_Acessos WHERE (CodVinc = @CodVinc)", SQL.Parameter("CodVinc", codVinc)) Then Exit Sub
            Executa("INSERT INTO ME_Acessos (CodVinc, VinculoIlhas, Abreviatura, VinculoContinente, DescricaoMISI) VALUES (@CodVinc, @VinculoIlhas, @Abreviatura, @VinculoContinente, @DescricaoMISI)",
                    SQL.Parameter("CodVinc", codVinc), SQL.Parameter("VinculoIlhas", vinculoIlhas), SQL.Parameter("Abreviatura", abreviatura), SQL.Parameter("VinculoContinente", vinculoContinente), SQL.Parameter("DescricaoMISI", descricaoMISI))
        End Sub

        Public Shared Sub InsereRegistoTabelaCargoSituacaoPD(codCargo As Integer, cargoSituacao As String, eCargo As String, registoManual As Boolean)
            ' A match needs both CodCargo and Cargo_Situacao, so the same CodCargo with different
            ' text adds a second row.
            If Existe("SELECT PK_CargoSituacaoPD FROM ME_CargoSituacao_PD WHERE (CodCargo = @CodCargo) AND (Cargo_Situacao = @Cargo)", SQL.Parameter("CodCargo", codCargo), SQL.Parameter("Cargo", cargoSituacao)) Then Exit Sub
            Executa("INSERT INTO ME_CargoSituacao_PD (CodCargo, Cargo_Situacao, ECargo, RegistoManual) VALUES (@CodCargo, @Cargo, @ECargo, @Manual)",
                    SQL.Parameter("CodCargo", codCargo), SQL.Parameter("Cargo", cargoSituacao), SQL.Parameter("ECargo", eCargo), SQL.Parameter("Manual", registoManual))
        End Sub

        ''' <summary>FreguesiaAscii holds the name without accents ("Fátima" gives "Fatima").</summary>
        Public Shared Sub CriaNovaFreguesiaMISI(codFreg As String, freguesia As String)
            If Existe("SELECT PK_MEFreguesia FROM ME_Freguesias WHERE (CodFreg = @CodFreg)", SQL.Parameter("CodFreg", codFreg)) Then Exit Sub
            ' FormD splits each accented letter into a base letter and a combining mark, and the
            ' filter drops the marks: "São" gives "Sao" and "Conceição" gives "Conceicao". A
            ' Nothing freguesia throws here.
            Dim ascii = New String(freguesia.Normalize(Text.NormalizationForm.FormD).Where(Function(c) Globalization.CharUnicodeInfo.GetUnicodeCategory(c) <> Globalization.UnicodeCategory.NonSpacingMark).ToArray())
            Executa("INSERT INTO ME_Freguesias (CodFreg, Freguesia, FreguesiaAscii) VALUES (@CodFreg, @Freguesia, @Ascii)",
                    SQL.Parameter("CodFreg", codFreg), SQL.Parameter("Freguesia", freguesia), SQL.Parameter("Ascii", ascii))
        End Sub

        ''' <summary>Situations left without codes (CodSitD, CodSitND) take their key as code.</summary>
        Public Shared Sub CorrigeTabelaSituacaoPD()
            ' ISNULL counts NULL and '' as missing. A row with PK_SituacaoPD 7 and no codes gets
            ' "7" in both columns. Each column is filled on its own, and rows that already have
            ' codes stay as they are, so a second run changes nothing.
            Executa("UPDATE ME_Situacao_PD SET CodSitD = CAST(PK_SituacaoPD AS VARCHAR(10)) WHERE (ISNULL(CodSitD, '') = ''); UPDATE ME_Situacao_PD SET CodSitND = CAST(PK_SituacaoPD AS VARCHAR(10)) WHERE (ISNULL(CodSitND, '') = '')")
        End Sub

    End Class
End Namespace
