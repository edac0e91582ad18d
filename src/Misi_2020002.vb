' Registers twelve entries through the inherited CriaUFCD helper as one versioned update against
' the Inovar database. Run receives the school key and passes it to the inherited MotherRun, while
' ChildRun holds this update's own work. Bd, Version and CreatedOn return constant values that
' identify the update, through the IUpdateBD interface and the overridden Version.
Namespace LorroTix
Class Misi_2020002
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.Inovar
        End Get
    End Property

    ''' <summary>
    ''' The text is the year and a three-digit sequence joined by a dot, so "2020.002" matches the
    ''' class name suffix 2020002 with the dot inserted.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2020.002"
    End Function

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            ' A fixed timestamp at 15:00, returned unchanged on every read rather than the moment
            ' the update actually runs.
            Return New DateTime(2020, 2, 11, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' pkEscola is accepted but not used in this body. Every call passes the same last five
    ''' arguments, so all twelve entries share that group of values and differ only in code, title
    ''' and the 25 or 50 figure.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        CriaUFCD("4903", "Metrologia dimensional", 25, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("0932", "Eletricidade geral", 50, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("7841", "Organização e planeamento da manutenção", 50, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("7348", "Máquinas CNC " & ChrW(&HAD) & " comunicações software e hardware", 50, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("7349", "Máquinas CNC " & ChrW(&HAD) & " constituição e funcionamento", 25, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("7350", "Máquinas CNC " & ChrW(&HAD) & " manutenção", 25, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("7351", "Máquinas CNC – diagnóstico e reparação de avarias", 50, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("5440", "Comunicação interpessoal e assertividade", 25, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
        CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "521051", "521", "Metalurgia e Metalomecânica", "Técnico/a de Manutenção Industrial de Metalurgia e Metalomecânica", 4)
    End Sub
End Class
End Namespace
