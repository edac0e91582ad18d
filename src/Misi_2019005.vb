' Brings the course descriptions in D_CursosCEF_EFA_Prof_MEMISI into line with a fixed table of
' code-to-name pairs. GetCursos builds the table in memory. ChildRun turns each pair into one
' guarded UPDATE statement, groups the pairs through MisiHelper.GetSplittedList with a size of
' 100, and sends each group to the Formacao database as a single SQL.X call. Run only hands off to
' the inherited MotherRun. Rows whose code is not in the table, and codes with no matching row,
' are left as they are.
Imports System.Text
Namespace LorroTix
Class Misi_2019005
	Inherits MisiHelper
	Implements IUpdateBD


	''' <summary>
	''' Matches the database that every statement in ChildRun is sent to.
	''' </summary>
	Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
		Get
			Return InovarMais.Core.Shared.BdItem.Formacao
		End Get
	End Property
	''' <summary>
	''' Fixed identifier string of this step, distinct from those returned by the sibling steps.
	''' </summary>
	Public Overrides Function Version() As String
		Return "2019.005"
	End Function
	Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
		Get
			Return New Date(2019, 9, 6, 9, 30, 0)
		End Get
	End Property
	Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
		MotherRun(pkEscola)
	End Sub
	''' <summary>
	''' pkEscola is not read, so the same updates are sent whatever value is passed.
	''' </summary>
	Public Overrides Sub ChildRun(pkEscola As Integer)
		Dim Cursos As New Dictionary(Of Integer, String)
		Cursos = GetCursos()
		' With an empty table no statement is built and the database is not touched.
		If (Cursos IsNot Nothing AndAlso Cursos.Any()) Then
			' Template for one row: {0} is the integer code and {1} is the description, used
			' twice. The trailing semicolon lets many copies be joined into one batch. Because of
			' the Descricao <> '{1}' condition, rows that already hold the text are not touched,
			' so ModifiedOn and ModifiedBy change only where the name really differs, and a rerun
			' rewrites nothing.
			Dim sqlUpdate As String = "UPDATE D_CursosCEF_EFA_Prof_MEMISI SET Descricao = N'{1}', ModifiedOn=GetDate(), ModifiedBy='INOVAR-+AZ' WHERE CodigoMISI={0} AND Descricao <> '{1}';"
			Dim sqlBuilder As New StringBuilder()

			' Each list yielded for the size argument 100 is sent to the server as one SQL.X call,
			' not one call per course.
			For Each item As List(Of KeyValuePair(Of Integer, String)) In MisiHelper.GetSplittedList(Of KeyValuePair(Of Integer, String))(Cursos.ToList(), 100)
				' The builder is reused across groups, so it is cleared here; without this, each
				' batch would resend the statements of all earlier groups.
				sqlBuilder.Clear()
				For Each c As KeyValuePair(Of Integer, String) In item
					' For the pair 213201 and "Técnico/a de Animação 2D e 3D" this appends "UPDATE
					' D_CursosCEF_EFA_Prof_MEMISI SET Descricao = N'Técnico/a de Animação 2D e
					' 3D', ... WHERE CodigoMISI=213201 AND Descricao <> 'Técnico/a de Animação 2D
					' e 3D';" directly after the previous statement.
					sqlBuilder.AppendFormat(sqlUpdate, c.Key, c.Value)
				Next
				' The batch is plain text with the values already embedded, so no parameters are
				' passed.
				InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Formacao, sqlBuilder.ToString(), InovarMais.Core.SQL.EmptyParam)
			Next
			sqlBuilder = Nothing
		End If
	End Sub

	''' <summary>
	''' Keys are the codes matched against CodigoMISI and values are the texts written to Descricao.
	''' Dictionary.Add throws ArgumentException on a repeated key, so each code may appear only
	''' once, while the same description may appear under several codes.
	''' </summary>
	Private Function GetCursos() As Dictionary(Of Integer, String)
		Dim Cursos As New Dictionary(Of Integer, String)
		Cursos.Add(212211, "Técnico/a de Produção e Tecnologias da Música")
		Cursos.Add(213201, "Técnico/a de Animação 2D e 3D")
		Cursos.Add(213202, "Técnico/a de Artes Gráficas")
		Cursos.Add(213203, "Técnico/a de Audiovisuais")
		Cursos.Add(213204, "Técnico/a de Desenho Digital 3D")
		Cursos.Add(213205, "Técnico/a de Design Gráfico")
		Cursos.Add(213206, "Técnico/a de Fotografia")
		Cursos.Add(213207, "Técnico/a de Multimédia")
		Cursos.Add(213208, "Técnico/a de Som")
		Cursos.Add(213209, "Técnico/a de Vídeo")
		Cursos.Add(213302, "Técnico/a de Desenho Gráfico")
		Cursos.Add(213303, "Operador/a de Fotografia")
		Cursos.Add(213304, "Operador/a de Impressão")
		Cursos.Add(213305, "Operador/a de Pré-Impressão")
		Cursos.Add(215201, "Técnico/a de Cantaria Artística")
		Cursos.Add(215203, "Técnico/a de Vidro Artístico")
		Cursos.Add(215204, "Técnico/a de Joalharia/Cravador")
		Cursos.Add(215305, "Oleiro/a")
		Cursos.Add(215312, "Artífice Tanoeiro/a")
		' Same text as 215203; the two codes are separate rows and each is updated on its own.
		Cursos.Add(215317, "Técnico/a de Vidro Artístico")
		Cursos.Add(225201, "Assistente de Arqueólogo/a")
		Cursos.Add(225203, "Técnico/a de Museografia e Gestão do Património")
		Cursos.Add(322201, "Técnico/a de Biblioteca, Arquivo e Documentação")
		Cursos.Add(341201, "Técnico/a de Comércio")
		Cursos.Add(341202, "Técnico/a de Vendas")
		Cursos.Add(341203, "Técnico/a de Vitrinismo")
		Cursos.Add(341302, "Técnico/a de Marketing")
		Cursos.Add(341305, "Operador/a de Logística")
		Cursos.Add(341307, "Técnico/a Comercial")
		' Repeats the description of 341202 under a different code, which the dictionary allows
		' because only keys must be unique.
		Cursos.Add(341308, "Técnico/a de Vendas")
		Cursos.Add(341309, "Técnico/a de Vitrinismo")
		Cursos.Add(342301, "Técnico/a de Organização de Eventos")
		Cursos.Add(342302, "Técnico/a de Comunicação - Marketing, Relações Públicas e Publicidade")
		Cursos.Add(343201, "Técnico/a de Banca e Seguros")
		' Same description as 343201; both rows end up with identical text.
		Cursos.Add(343302, "Técnico/a de Banca e Seguros")
		Cursos.Add(344201, "Técnico/a de Contabilidade")
		Cursos.Add(344302, "Técnico/a de Contabilidade")
		Cursos.Add(345201, "Técnico/a de Gestão")
		Cursos.Add(345301, "Técnico/a de Apoio à Gestão")
		Cursos.Add(346201, "Técnico/a de Administração Naval")
		Cursos.Add(346202, "Técnico/a de Secretariado")
		Cursos.Add(346301, "Assistente Administrativo/a")
		Cursos.Add(346302, "Técnico/a Administrativo/a")
		Cursos.Add(346304, "Técnico/a de Secretariado")
		Cursos.Add(347301, "Técnico/a da Qualidade")
		Cursos.Add(380201, "Técnico/a de Serviços Jurídicos")
		Cursos.Add(481201, "Técnico/a de Gestão de Equipamentos Informáticos")
		Cursos.Add(481202, "Técnico/a de Gestão e Programação de Sistemas Informáticos")
		Cursos.Add(481203, "Técnico/a de Informática de Gestão")
		Cursos.Add(481301, "Programador/a de Informática")
		Cursos.Add(481304, "Operador/a de Informática")
		Cursos.Add(521201, "Técnico/a de Desenho de Construções Mecânicas")
		Cursos.Add(521204, "Técnico/a de Relojoaria")
		Cursos.Add(521302, "Desenhador/a de Construções Mecânicas")
		Cursos.Add(521303, "Eletromecânico/a de Manutenção Industrial")
		Cursos.Add(521305, "Operador/a de Fundição Injetada")
		Cursos.Add(521307, "Fresador/a Mecânico/a")
		Cursos.Add(521308, "Operador/a de Máquinas Ferramentas")
		Cursos.Add(521311, "Serralheiro/a Civil")
		Cursos.Add(521312, "Serralheiro/a Mecânico/a")
		Cursos.Add(521313, "Soldador/a")
		' Duplicates the description of 521201, so both codes show the same name after the update.
		Cursos.Add(521315, "Técnico/a de Desenho de Construções Mecânicas")
		Cursos.Add(522201, "Técnico/a de Eletricidade Naval")
		Cursos.Add(522202, "Técnico/a de Eletrotecnia")
		Cursos.Add(522204, "Técnico/a de Frio e Climatização")
		Cursos.Add(522205, "Técnico/a de Gás")
		Cursos.Add(522206, "Técnico/a de Instalações Elétricas")
		Cursos.Add(522301, "Eletricista de Instalações")
		Cursos.Add(522302, "Eletromecânico/a de Eletrodomésticos")
		Cursos.Add(522306, "Técnico/a de Refrigeração e Climatização")
		Cursos.Add(522308, "Técnico/a de Eletrotecnia")
		Cursos.Add(522312, "Técnico/a de Instalações Elétricas")
		Cursos.Add(523201, "Técnico/a de Eletrónica e Telecomunicações")
		Cursos.Add(523202, "Técnico/a de Eletrónica, Áudio, Vídeo e TV")
		Cursos.Add(523203, "Técnico/a de Eletrónica, Automação e Comando")
		Cursos.Add(523204, "Técnico/a de Eletrónica, Automação e Computadores")
		Cursos.Add(523205, "Técnico/a de Eletrónica, Automação e Instrumentação")
		Cursos.Add(523206, "Técnico/a de Mecatrónica")
		Cursos.Add(523301, "Instalador/a - Reparador/a de Áudio, Rádio, TV e Vídeo")
		Cursos.Add(523302, "Operador/a de Eletrónica/Computadores")
		Cursos.Add(523305, "Operador/a de Eletrónica/Telecomunicações")
		Cursos.Add(523308, "Instalador/a - Reparador/a de Computadores")
		Cursos.Add(523309, "Técnico/a de Eletrónica e Telecomunicações")
		Cursos.Add(523311, "Técnico/a de Eletrónica, Automação e Comando")
		Cursos.Add(523312, "Técnico/a de Eletrónica, Automação e Computadores")
		Cursos.Add(523313, "Técnico/a de Eletrónica, Automação e Instrumentação")
		Cursos.Add(523314, "Técnico/a de Mecatrónica")
		Cursos.Add(524201, "Técnico/a de Análise Laboratorial")
		Cursos.Add(524202, "Técnico/a de Química Industrial")
		' Paired with 524201 by description; each pair element is still updated only when its own
		' current text differs.
		Cursos.Add(524302, "Técnico/a de Análise Laboratorial")
		Cursos.Add(524303, "Técnico/a de Química Industrial")
		Cursos.Add(525201, "Técnico/a de Construção Naval/Embarcações de Recreio")
		Cursos.Add(525203, "Técnico/a de Mecânica Naval")
		Cursos.Add(525302, "Eletricista de Automóveis")
		Cursos.Add(525303, "Reparador/a de Motociclos")
		Cursos.Add(525304, "Mecânico/a de Serviços Rápidos")
		Cursos.Add(525305, "Mecânico/a de Automóveis Ligeiros")
		Cursos.Add(525306, "Mecânico/a de Automóveis Pesados de Passageiros e de Mercadorias")
		Cursos.Add(525307, "Técnico/a de Mecatrónica Automóvel")
		Cursos.Add(525308, "Pintor/a de Veículos")
		Cursos.Add(525309, "Técnico/a de Receção/Orçamentação de Oficina")
		Cursos.Add(525310, "Reparador/a de Carroçarias de Automóveis Ligeiros")
		Cursos.Add(541201, "Técnico/a de Processamento e Controlo de Qualidade Alimentar")
		Cursos.Add(541202, "Técnico/a de Viticultura e Enologia")
		Cursos.Add(541301, "Pasteleiro/a - Padeiro/a")
		Cursos.Add(541302, "Operador/a de Preparação e Transformação de Produtos Cárneos")
		Cursos.Add(541303, "Técnico/a de Controlo de Qualidade Alimentar")
		Cursos.Add(542202, "Técnico/a de Coordenação e Produção de Moda")
		Cursos.Add(542203, "Técnico/a de Desenho de Calçado e Marroquinaria")
		Cursos.Add(542204, "Técnico/a de Gestão de Produção Têxtil e Vestuário")
		Cursos.Add(542205, "Técnico/a de Qualidade - Calçado e Marroquinaria")
		Cursos.Add(542206, "Técnico/a de Tinturaria, Estamparia e Acabamento")
		Cursos.Add(542301, "Costureiro/a Modista")
		Cursos.Add(542302, "Costureiro/a Industrial de Tecidos")
		Cursos.Add(542303, "Costureiro/a Industrial de Malhas")
		Cursos.Add(542304, "Técnico/a de Design de Moda")
		Cursos.Add(542306, "Modelista de Vestuário")
		Cursos.Add(542307, "Operador/a de Tricotagem")
		Cursos.Add(542308, "Operador/a de Fiação")
		Cursos.Add(542309, "Operador/a de Tecelagem")
		Cursos.Add(542310, "Operador/a de Fabrico de Calçado")
		Cursos.Add(542311, "Técnico/a de Desenho de Vestuário")
		Cursos.Add(542314, "Operador/a de Tinturaria")
		Cursos.Add(543201, "Técnico/a de Desenho de Mobiliário")
		Cursos.Add(543301, "Operador/a de Acabamentos de Madeira e Mobiliário")
		Cursos.Add(543302, "Carpinteiro/a / Carpinteiro/a de Limpos")
		Cursos.Add(543303, "Operador/a de Máquinas de Segunda Transformação da Madeira")
		Cursos.Add(543304, "Marceneiro/a")
		Cursos.Add(544301, "Operador/a Mineiro/a")
		Cursos.Add(544302, "Operador/a de Salinas Tradicionais")
		Cursos.Add(581202, "Técnico/a de Sistemas de Informação Geográfica")
		Cursos.Add(582305, "Ladrilhador/a / Azulejador/a")
		Cursos.Add(582306, "Técnico/a de Medições e Orçamentos")
		Cursos.Add(582307, "Pintor/a de Construção Civil")
		Cursos.Add(621201, "Técnico/a de Gestão Equina")
		Cursos.Add(621311, "Tratador/a de Animais em Cativeiro")
		Cursos.Add(621312, "Tratador/a / Desbastador/a de Equinos")
		Cursos.Add(622201, "Técnico/a de Jardinagem e Espaços Verdes")
		Cursos.Add(622302, "Operador/a de Manutenção em Campos de Golfe (Golf Keeper)")
		' Same text as 622201, written separately because the code differs.
		Cursos.Add(622303, "Técnico/a de Jardinagem e Espaços Verdes")
		Cursos.Add(623201, "Técnico/a de Gestão Cinegética")
		Cursos.Add(623202, "Técnico/a de Recursos Florestais e Ambientais")
		Cursos.Add(623302, "Técnico/a de Gestão Cinegética")
		Cursos.Add(623303, "Técnico/a de Recursos Florestais e Ambientais")
		Cursos.Add(624301, "Operador/a Aquícola")
		Cursos.Add(724201, "Técnico/a Auxiliar Protésico - Variante de Prótese Dentária")
		Cursos.Add(725202, "Técnico/a de Ótica Ocular")
		Cursos.Add(729201, "Técnico/a de Termalismo")
		Cursos.Add(729202, "Técnico/a Auxiliar de Saúde")
		Cursos.Add(761201, "Técnico/a de Apoio à Infância")
		Cursos.Add(761303, "Técnico/a de Ação Educativa")
		Cursos.Add(762201, "Animador/a Sociocultural")
		Cursos.Add(762202, "Técnico/a de Apoio Psicossocial")
		Cursos.Add(762302, "Assistente Familiar e de Apoio à Comunidade")
		Cursos.Add(762303, "Agente em Geriatria")
		Cursos.Add(811201, "Técnico/a de Receção")
		Cursos.Add(811301, "Cozinheiro/a")
		Cursos.Add(811302, "Operador/a de Manutenção Hoteleira")
		Cursos.Add(811303, "Rececionista de Hotel")
		Cursos.Add(811304, "Empregado/a de Andares")
		Cursos.Add(812201, "Técnico/a de Turismo")
		Cursos.Add(812202, "Técnico/a de Turismo Ambiental e Rural")
		Cursos.Add(812303, "Técnico/a de Informação e Animação Turística")
		Cursos.Add(813202, "Técnico/a de Apoio à Gestão Desportiva")
		Cursos.Add(840202, "Técnico/a de Transportes")
		Cursos.Add(850201, "Técnico/a de Gestão do Ambiente")
		' Same description as 850201 under another code.
		Cursos.Add(850303, "Técnico/a de Gestão do Ambiente")
		Cursos.Add(861201, "Técnico/a de Segurança e Salvamento em Meio Aquático")
		Cursos.Add(861202, "Técnico/a de Proteção Civil")
		Cursos.Add(862201, "Técnico/a de Higiene e Segurança do Trabalho e Ambiente")
		Cursos.Add(862301, "Técnico/a de Segurança e Higiene do Trabalho")
		' A new dictionary is built on every call, so changes a caller makes to the result do not
		' affect later calls.
		Return Cursos
	End Function
End Class
End Namespace
