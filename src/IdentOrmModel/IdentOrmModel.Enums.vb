Namespace LorroTix.IdentOrmModel
''' <summary>
''' Nenhum is 0, so an unset value reads as Nenhum.
''' </summary>
Public Enum ComunicacaoEstados
    Nenhum
    PorEnviar
    Enviado
    Erro
End Enum

''' <summary>
''' Tipo de questionários do BUS
''' </summary>
Public Enum DL54_TipoQuestionario
    RTP = 1
    PEI = 2
    PIT = 3
End Enum

Public Enum DL54_TipoResponsavel
    Medidas = 1
    PIT = 2
End Enum
End Namespace
