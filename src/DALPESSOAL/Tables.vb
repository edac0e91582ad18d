Namespace LorroTix.DALPESSOAL

    ''' <summary>
    ''' The database table names that callers read as Tables.Name (as DALVENC.Tables).
    ''' </summary>
    Public Structure Tables
        Dim x As Integer
        Public Shared Pessoal As String = "Pessoal"
        Public Shared PessoalProgressaoCarreira As String = "PessoalProgressaoCarreira"
        Public Shared TabFeriado As String = "TabFeriados"
    End Structure

End Namespace
