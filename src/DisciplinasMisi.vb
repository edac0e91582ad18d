' Loads discipline rows from an embedded semicolon-separated text resource into a list when the
' object is built, and later hands that list to DisciplinasUpdate for writing. LoadDisciplinas
' splits the text into lines, skips blank ones and passes each line to GetDisciplina.
' GetDisciplina maps the fields by position onto a Disciplina record. Save writes the whole list
' through a DisciplinasUpdate created with BdItem.Anterior2015.
Namespace LorroTix
Friend Class DisciplinasMisi
    ''' <summary>
    ''' Loading and Save share this list. Nothing clears it, so calling LoadDisciplinas a second
    ''' time appends every row again.
    ''' </summary>
    Public l As List(Of DisciplinasUpdate.Disciplina)
    Public Sub LoadDisciplinas()
        Dim csvDisciplinas As String = EmbededResourceLoader.LoadEmbeddedText("Disciplinas.csv")

        ' The text is split on carriage return only, so a CRLF line ending leaves a line feed at
        ' the start of the next piece. For example, "1;A" CR LF "2;B" yields "1;A" and LF "2;B".
        ' GetDisciplina strips that line feed from each field.
        Dim lines As String() = csvDisciplinas.Split(ControlChars.Cr)

        Dim line As String
        For Each line In lines
            ' Trim removes spaces but not a line feed. A piece holding only a line feed still
            ' reaches GetDisciplina, which finds no semicolon and returns Nothing.
            If Trim(line) = "" Then
                Continue For
            End If
            Dim disciplina As DisciplinasUpdate.Disciplina = GetDisciplina(line)
            ' Lines rejected by GetDisciplina are dropped, not added as empty records.
            If disciplina IsNot Nothing Then l.Add(disciplina)
        Next
    End Sub

    Private Function GetDisciplina(dados As String) As DisciplinasUpdate.Disciplina
        Dim vals As String() = dados.Split(";"c)
        If vals.Length <= 1 Then
            Return Nothing 'essa linha junta com a de baixo
        End If

        ' Every field starts empty, so a row with fewer than 26 columns leaves its trailing
        ' properties as empty strings. Columns past the 26th are ignored.
        Dim c1 As String = ""
        Dim c2 As String = ""
        Dim c3 As String = ""
        Dim ab As String = ""
        Dim ac As String = ""
        Dim ad As String = ""
        Dim ae As String = ""
        Dim af As String = ""
        Dim ag As String = ""
        Dim ai As String = ""
        Dim aj As String = ""
        Dim ak As String = ""
        Dim al As String = ""
        Dim am As String = ""
        Dim an As String = ""
        Dim ao As String = ""
        Dim ar As String = ""
        Dim asx As String = ""
        Dim auv As String = ""
        Dim av As String = ""
        Dim aw As String = ""
        Dim ax As String = ""
        Dim ay As String = ""
        Dim bb As String = ""
        Dim bc As String = ""
        Dim bd As String = ""

        ' Any exception while reading fields is swallowed, and the fields filled before it keep
        ' their values.
        Try

            ' For each field, line feed and carriage return are removed before trimming spaces, so
            ' a leading line feed left by the split never reaches the value.
            If vals.Length >= 1 Then c1 = Trim(Replace(Replace(vals(0), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 2 Then c2 = Trim(Replace(Replace(vals(1), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 3 Then c3 = Trim(Replace(Replace(vals(2), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 4 Then ab = Trim(Replace(Replace(vals(3), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 5 Then ac = Trim(Replace(Replace(vals(4), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 6 Then ad = Trim(Replace(Replace(vals(5), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 7 Then ae = Trim(Replace(Replace(vals(6), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 8 Then af = Trim(Replace(Replace(vals(7), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 9 Then ag = Trim(Replace(Replace(vals(8), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 10 Then ai = Trim(Replace(Replace(vals(9), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 11 Then aj = Trim(Replace(Replace(vals(10), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 12 Then ak = Trim(Replace(Replace(vals(11), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 13 Then al = Trim(Replace(Replace(vals(12), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 14 Then am = Trim(Replace(Replace(vals(13), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 15 Then an = Trim(Replace(Replace(vals(14), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 16 Then ao = Trim(Replace(Replace(vals(15), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 17 Then ar = Trim(Replace(Replace(vals(16), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 18 Then asx = Trim(Replace(Replace(vals(17), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 19 Then auv = Trim(Replace(Replace(vals(18), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 20 Then av = Trim(Replace(Replace(vals(19), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 21 Then aw = Trim(Replace(Replace(vals(20), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 22 Then ax = Trim(Replace(Replace(vals(21), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 23 Then ay = Trim(Replace(Replace(vals(22), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 24 Then bb = Trim(Replace(Replace(vals(23), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 25 Then bc = Trim(Replace(Replace(vals(24), Chr(10), ""), Chr(13), ""))
            If vals.Length >= 26 Then bd = Trim(Replace(Replace(vals(25), Chr(10), ""), Chr(13), ""))
        Catch
        End Try

        ' Properties follow column order, with ag taking index 8 and ai index 9. CInt runs outside
        ' the Try, so a non-numeric first column throws out of LoadDisciplinas and therefore out
        ' of the constructor.
        Return New DisciplinasUpdate.Disciplina() With {.CodDisc = CInt(c1), .Disciplina = c2, .TemParametro = c3, .Observacoes = ab, .PreEscolar = ac, .BasReg1C = ad, .BasReg2C = ae, .BasReg3C = af,
            .BasRec1C = ag, .BasRec2C = ai, .BasRec3C = aj, .Artistico_Musica = ak, .Artistico_Danca = al, .BasVocacional = am, .Sec_Regular_CursosCH = an, .Sec_Artistico_ArtesVisuaisEAudioVisuais = ao,
            .Sec_Artistico_Musica = ar, .Sec_Artistico_Danca = asx, .Sec_Profissional = auv, .Sec_Recorrente_CursosCH = av, .Sec_Recorrente_CursosTecnologicos = aw, .Sec_Recorrente_ArtesVisuaisEAudioVisuais = ax,
            .Sec_Vocacional = ay, .CEF = bb, .EFA = bc, .CET = bd
        }
    End Function

    Public Sub Save()
        ' A new DisciplinasUpdate is created on each call and receives the full list.
        Dim du As New DisciplinasUpdate(InovarMais.Core.Shared.BdItem.Anterior2015)
        du.Save(l)
    End Sub

    Public Sub New()
        ' The list must exist before LoadDisciplinas runs, because loading adds to it directly.
        l = New List(Of DisciplinasUpdate.Disciplina)
        LoadDisciplinas()
    End Sub
End Class
End Namespace
