Imports InovarMais.Core
Imports InovarMais.Core.Shared

Namespace LorroTix
    ''' <summary>
    ''' Upgrade step that corrects the spelling of one referencial name and adds that referencial's
    ''' units to the Hub catalogue.
    ''' </summary>
    Friend Class Misi_2020012
        Inherits MisiHelper
        Implements IUpdateBD

        ''' <summary>
        ''' Bd returns BdItem.Hub, the same database the spelling update in ChildRun names
        ''' explicitly, so the property and the statement it runs agree on one target.
        ''' </summary>
        Public ReadOnly Property Bd() As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.Hub
            End Get
        End Property

        ''' <summary>
        ''' Version returns fixed text in the same number-dot-three-digit shape as 2020.015. Both
        ''' the version text and the CreatedOn value place this step before that one.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2020.012"
        End Function

        ''' <summary>
        ''' CreatedOn builds a new Date from literal fields on every read and attaches no time zone,
        ''' so any comparison with other steps sees only these constant values.
        ''' </summary>
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2020, 10, 19, 15, 0, 0)
            End Get
        End Property

        ''' <summary>
        ''' Run adds nothing of its own to IUpdateBD.Run: it passes pkEscola unchanged to the
        ''' inherited MotherRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' ChildRun first renames the referencial with a literal SQL statement, passing
        ''' SQL.EmptyParam because no value comes from outside. Its WHERE clause matches only the
        ''' exact grave-accent spelling, so rows already spelled with the acute accent are left as
        ''' they are, and a second run finds nothing to update. The rename happens before any
        ''' CriaUFCD call.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' Changes the referencial spelling from 'Tècnico' to 'Técnico', the form every call
            ' below passes, so all units of this course carry one name.
            SQL.X(BdItem.Hub, "update Cursos_UFCD set Referencial = 'Técnico/a Auxiliar de Farmácia' where Referencial = 'Tècnico/a Auxiliar de Farmácia'", SQL.EmptyParam)
            ' Every call here passes course code "727366", area "727" (its first three digits) and
            ' level 4. Only code, title and hours vary from call to call.
            CriaUFCD("10168", "Noções gerais de veterinária e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10169", "Noções gerais de homeopatia e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10170", "Noções gerais de ostomia e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10171", "Dermofarmácia e cosmética e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10172", "Higiene oral e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10173", "A saúde no idoso e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10174", "Suplementos alimentares e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10175", "Puericultura e o aconselhamento na farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10176", "Saúde e desporto", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10177", "Sistemas de gestão kaizen aplicados à farmácia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            ' This call closes the first group of eleven 25-hour units, 10168 to 10177 plus 7847,
            ' which add 275 hours.
            CriaUFCD("7847", "Aplicações informáticas na ótica do utilizador", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            ' Hours vary by unit: 25 or 50. They are not a fixed value for the whole referencial.
            CriaUFCD("6945", "Atendimento – espanhol técnico", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            ' The three language units 6945, 6946 and 3493 take 50 hours each, as do 6559 and
            ' 6561, so these five calls add 250 hours.
            CriaUFCD("6946", "Atendimento – alemão técnico", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("3493", "Atendimento ­ francês técnico", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("6559", "Comunicação na prestação de cuidados de saúde", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("6561", "Trabalho em equipas multidisciplinares na saúde", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            ' 10178 returns to 25 hours, which brings the course-specific units to 17 codes and
            ' 550 hours.
            CriaUFCD("10178", "Plantas medicinais e fitoterapia", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)

            ' Entrepreneurship, job-search and financial-literacy units follow. Step 2020.015 adds
            ' the codes up to 9823 to Empregado/a de Andares with the same hours.
            CriaUFCD("7852", "Perfil e potencial do empreendedor – diagnóstico/ desenvolvimento", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            ' In this block the 50-hour units are 7853, 7855, 9821, 9823 and 9825, and the other
            ' eight take 25, so the thirteen calls add 450 hours.
            CriaUFCD("7853", "Ideias e oportunidades de negócio", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("7854", "Plano de negócio – criação de micronegócios", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("7855", "Plano de negócio – criação de pequenos e médios negócios", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("8598", "Desenvolvimento pessoal e técnicas de procura de emprego", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("8599", "Comunicação assertiva e técnicas de procura de emprego", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("8600", "Competências empreendedoras e técnicas de procura de emprego", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("9820", "Planeamento e gestão do orçamento familiar", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("9821", "Produtos financeiros básicos", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("9822", "Poupança – conceitos básicos", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("9823", "Crédito e endividamento", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("9824", "Funcionamento do sistema financeiro", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("9825", "Poupança e suas aplicações", 50, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)

            ' Data-protection, pandemic-safety and teleworking units. Codes 10746 and 10759 also
            ' appear in 2020.015 with the same hours.
            CriaUFCD("10672", "Introdução à utilização e proteção dos dados pessoais", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            ' The three calls in this block add 75 hours. That brings the file to 33 codes, 23 at
            ' 25 hours and 10 at 50, for 1075 hours in all.
            CriaUFCD("10746", "Segurança e Saúde no Trabalho – situações epidémicas/pandémicas", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)
            CriaUFCD("10759", "Teletrabalho", 25, "727366", "727", "Ciências Farmacêuticas", "Técnico/a Auxiliar de Farmácia", 4)

        End Sub
    End Class
End Namespace
