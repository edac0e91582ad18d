Imports InovarMais.Core


Namespace LorroTix
    ''' <summary>
    ''' Adds 24 training units for one refrigeration and climate-control course.
    ''' </summary>
    Friend Class Misi_2016011
        Inherits MisiHelper
        Implements IUpdateBD
        ''' <summary>
        ''' Each update shown here returns BdItem.Sdic, and 2016.013 passes that same value straight
        ''' to SQL.X, so these helper-based rows and the raw SQL batch there have one target.
        ''' </summary>
        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Sdic
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                ' A constant, so every read gives the same value however many times the update is
                ' run. It has no link to the Version string or to the unit codes.
                Return New Date(2016, 10, 10, 18, 20, 0)
            End Get
        End Property

        ''' <summary>
        ''' Run only forwards to MotherRun; this update's own rows are all in ChildRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' pkEscola is not read here; every unit is created with the same fixed arguments.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            ' This follows the argument pattern of the other CriaUFCD updates. "522" is the first
            ' three characters of "522062", and the last five arguments repeat on every row. A
            ' change to the area or course text must be made on all 24 lines.
            CriaUFCD("1240", "Execução de operações - tubos de cobre", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            ' 1240 to 1247 form an unbroken run of eight codes, and every one of them passes 25 as
            ' the third argument. The first 50 in the batch appears at 1250.
            CriaUFCD("1241", "Execução de operações - metalomecânica", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1242", "Execução de operações - soldadura", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1243", "Análise de grandezas elétricas", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1244", "Análise de circuitos elétricos", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1245", "Máquinas elétricas - funcionamento", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1246", "Funcionamento dos dispositivos de comando e proteção", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            ' No call reads another's result and there is no shared local, so the only link
            ' between rows is the repeated literal arguments.
            CriaUFCD("1247", "Interpretação de circuitos termodinâmicos e elétricos", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            ' Codes run from 1240 to 1265, but 1248, 1249 and 1255 are not created.
            CriaUFCD("1250", "Reparação e montagem de componentes em frigoríficos, congeladores e desumidificadores", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            ' After 1250 the third argument no longer follows a block pattern: it is 25 only at
            ' 1251, 1254 and 1257, and 50 on every other later row. Across the whole batch that
            ' makes 11 rows of 25 and 13 of 50, so the values add up to 11 × 25 + 13 × 50 = 275 +
            ' 650 = 925.
            CriaUFCD("1251", "Funcionamento de compressores", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            ' 1252, 1253 and 1254 share the stem 'Instalações frigoríficas' and differ only after
            ' the hyphen. 1258 and 1259, 1260 and 1261, 1262 and 1263, and 1264 and 1265 pair up
            ' the same way.
            CriaUFCD("1252", "Instalações frigoríficas - componentes mecânicos", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1253", "Instalações frigoríficas - componentes elétricos", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1254", "Instalações frigoríficas - componentes eletromagnéticos", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            ' Rows stay in ascending code order, so 1256 comes straight after 1254, and the
            ' skipped 1255 leaves no line between them.
            CriaUFCD("1256", "Instalação de frio comercial, manutenção e controlo", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1257", "Reparação e manutenção de máquinas de fabrico de gelo", 25, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            ' From 1258 on, every row including 3817 passes 50, nine in a row. This is the longest
            ' unbroken stretch of one value after the opening eight 25s.
            CriaUFCD("1258", "Montagem de quadros elétricos - características da instalação frigorífica", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1259", "Montagem de quadros elétricos - ligações dos diferentes componentes", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1260", "Câmaras frigoríficas - instalação de automatismo", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1261", "Câmaras frigoríficas - programação", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1262", "Aparelhos de climatização - instalação e reparação", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1263", "Aparelhos de climatização - diagnóstico de avarias", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            CriaUFCD("1264", "Centrais de climatização - montagem e reparação", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            ' 1265 closes the block of consecutive codes that started at 1256. Together with 1240
            ' to 1247 and 1250 to 1254, that is 8 + 5 + 10 = 23 rows, and 3817 below makes 24.
            CriaUFCD("1265", "Centrais de climatização - manutenção", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
            ' 3817 lies outside the 1240–1265 run but belongs to the same course and shares all
            ' the trailing arguments.
            CriaUFCD("3817", "Instalação de frio comercial - deteção e reparação de avarias", 50, "522062", "522", "Eletricidade e Energia", "Eletromecânico/a de Refrigeração e Climatização - Sistemas Domésticos e Comerciais", 2)
        End Sub

        ''' <summary>
        ''' "2016.011" matches the class-name suffix 2016011, the same naming rule as every other
        ''' update here.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2016.011"
        End Function

    End Class
End Namespace
