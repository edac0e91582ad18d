' Update step for the Principal database item that registers a batch of training units through
' CriaUFCD. Run passes the school key to the inherited MotherRun, and ChildRun holds this step's
' data as 57 fixed calls. Each call passes a unit code, a title, a number and five course fields.
' The first 56 calls share one course, and the last names another. The object keeps no mutable
' state: Bd, Version and CreatedOn give the same values for its whole life.
Imports InovarMais.Core

Namespace LorroTix
Class Misi_2026002
    Inherits MisiHelper
    Implements IUpdateBD

    ''' <summary>
    ''' The getter reads no state, so every instance and every call reports BdItem.Principal as the
    ''' target.
    ''' </summary>
    Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
        Get
            Return [Shared].BdItem.Principal
        End Get
    End Property

    ''' <summary>
    ''' The returned text matches the class name's numeric suffix: 2026002 is read as 2026.002. Keep
    ''' the two aligned when copying this class for a new step.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2026.002"
    End Function

    ''' <summary>
    ''' Set by the auto-property initializer when the object is built. It has no setter, so nothing
    ''' can change it afterwards.
    ''' </summary>
    Public ReadOnly Property CreatedOn As New Date(2026, 2, 20, 16, 45, 0) Implements IUpdateBD.CreatedOn

    ''' <summary>
    ''' Empty parameterless constructor. The CreatedOn initializer is the only construction work.
    ''' </summary>
    Sub new()
    End Sub

    ''' <summary>
    ''' Implements the interface entry point by passing the school key unchanged to MotherRun.
    ''' Nothing is done before or after that call.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' This step's data is a flat run of CriaUFCD calls executed top to bottom, with no branching,
    ''' loops or error handling. Under normal language rules, an exception from any call stops the
    ''' calls after it.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Int32)
        ' From here through the call before the last, every line repeats the same five trailing
        ' arguments: "811RA144", "811", the theme text, the course name and 4. Only the code, the
        ' title and the third number vary. Editing a shared course field therefore means changing
        ' all 56 lines.
        CriaUFCD("UC03576", "Planear e organizar a produção de cozinha", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC01999", "Preparar e executar confeções de cozinha", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03577", "Preparar e confecionar molhos e fundos de cozinha", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        ' The third argument takes only the values 25 and 50 in this step. This is the first 50.
        CriaUFCD("UC02002", "Preparar e confecionar acepipes, sopas, entradas, ovos e massas", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC02003", "Preparar e confecionar peixes, mariscos e os seus acompanhamentos ou guarnições", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC02004", "Preparar e confecionar carnes, aves, caça e os seus acompanhamentos ou guarnições", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC02005", "Preparar e confecionar massas base, recheios, cremes e molhos de pastelaria", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03578", "Interagir em inglês no serviço de cozinha e de restaurante/bar", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00596", "Implementar os princípios de nutrição e dietética", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03579", "Gerir aprovisionamentos e controlar custos", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03580", "Atender o cliente e gerir reclamações na restauração", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03581", "Planear e executar o serviço casual de restaurante/bar", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03582", "Planear e executar o serviço de bebidas simples", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00039", "Implementar as normas de segurança e saúde no trabalho em hotelaria e restauração", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00056", "Implementar os requisitos do turismo acessível e inclusivo", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        ' UC00034 with this same title is also created by Misi_2026007 under another course with
        ' 45 instead of 50. The same code is therefore passed with different numbers depending on
        ' the course.
        CriaUFCD("UC00034", "Colaborar e trabalhar em equipa", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00054", "Atuar em situações de emergência em hotelaria e restauração", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03583", "Interagir em língua estrangeira no serviço de cozinha e de restaurante/bar", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00038", "Prestar informação sobre o setor do turismo", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03584", "Implementar regras de higiene e segurança alimentar em hotelaria e restauração", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00031", "Criar e desenvolver ideias de negócio", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00032", "Elaborar o plano de negócios", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00035", "Desenvolver competências pessoais e criativas", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00595", "Aconselhar vinhos e orientar o cliente na escolha", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00069", "Implementar as normas do setor da hotelaria e restauração", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00068", "Aplicar a expressão dramática em contexto profissional", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        ' Calls are not sorted by code: older UC0xxxx codes are mixed in among the UC035xx and
        ' UC036xx ones. Locate an entry by its code rather than by its position.
        CriaUFCD("UC03585", "Conservar matérias-primas alimentares", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03586", "Preparar e confecionar iguarias da cozinha e doçaria tradicional portuguesa", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03587", "Preparar e confecionar pastelaria de sobremesa", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03588", "Preparar e confecionar iguarias da gastronomia do Mundo", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03589", "Implementar novas tendências na cozinha", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03590", "Confecionar produtos sustentáveis", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03591", "Planear e executar serviços especiais de cozinha", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03592", "Planear e confecionar pastelaria internacional", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03593", "Planear e confecionar massas básicas de panificação", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03594", "Planear e confecionar Cake Design", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        ' Codes jump from UC03594 to UC03598. The calls follow the order written, not a numeric
        ' sequence.
        CriaUFCD("UC03598", "Planear e elaborar cartas e menus na restauração", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03599", "Planear e executar o serviço clássico de restaurante/bar", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03600", "Planear e executar o serviço de vinhos", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03601", "Planear e executar o serviço de bebidas compostas", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03602", "Preparar e executar arte cisória", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03603", "Preparar e executar confeções de sala à vista do cliente", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03604", "Preparar e organizar serviços especiais", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        ' UC02001 sits among the bar entries even though its code is lower than the codes around
        ' it.
        CriaUFCD("UC02001", "Executar Mixologia no serviço de bar", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03605", "Executar técnicas de flair no serviço de bar", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03606", "Executar técnicas de barista", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03607", "Executar corte e serviço de presunto, enchidos e queijos", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03608", "Preparar e servir bebidas de cafetaria", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        ' UC00058 falls between UC03608 and UC03609, another place where written order differs
        ' from code order.
        CriaUFCD("UC00058", "Preparar e servir pequenos-almoços", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03609", "Executar o serviço à carta", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC03610", "Preparar e servir refeições ligeiras", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00055", "Atuar em situações de segurança de pessoas e bens em hotelaria e restauração", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00066", "Aplicar a expressividade corporal em contexto profissional", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00067", "Aplicar a escrita criativa em contexto profissional", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        CriaUFCD("UC00077", "Aplicar storytelling na comunicação", 25, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        ' UC00379 with this title is also created by Misi_2026007 with 45 rather than 50.
        CriaUFCD("UC00379", "Comunicar em Língua Gestual Portuguesa", 50, "811RA144", "811", "Hotelaria e Restauração", "Técnico/a de Cozinha e Restauração", 4)
        ' This is the only call that changes the trailing arguments. Its code "9261" has no UC
        ' prefix, and it passes "621313", "621", a different theme and a different course name. It
        ' keeps the final 4 and a third argument of 25.
        CriaUFCD("9261", "Produtos fitofarmacêuticos - uso sustentável - atualização", 25, "621313", "621", "Produção Agrícola e Animal", "Técnico/a Vitivinícola", 4)
    End Sub

End Class
End Namespace
