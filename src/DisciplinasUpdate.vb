Imports InovarMais.Core

Namespace LorroTix
''' <summary>
''' Writes subjects to DisciplinasMISI in the database given to the constructor, keyed on CodDisc: a
''' known code gets the values of its row, a new code is inserted. Each property of Disciplina is the
''' column of the same name.
''' </summary>
Friend Class DisciplinasUpdate

    ''' <summary>
    ''' Save reads this class by reflection, so adding a property adds a column to both the UPDATE
    ''' and the INSERT.
    ''' </summary>
    Class Disciplina
        Property CodDisc As Integer
        Property Disciplina As String
        Property TemParametro As String
        Property Observacoes As String
        Property PreEscolar As String
        Property BasReg1C As String
        Property BasReg2C As String
        Property BasReg3C As String
        Property BasRec1C As String
        Property BasRec2C As String
        Property BasRec3C As String
        Property Artistico_Musica As String
        Property Artistico_Danca As String
        Property BasVocacional As String
        Property Sec_Regular_CursosCH As String
        Property Sec_Artistico_ArtesVisuaisEAudioVisuais As String
        Property Sec_Artistico_Musica As String
        Property Sec_Artistico_Danca As String
        Property Sec_Profissional As String
        Property Sec_Recorrente_CursosCH As String
        Property Sec_Recorrente_CursosTecnologicos As String
        Property Sec_Recorrente_ArtesVisuaisEAudioVisuais As String
        Property Sec_Vocacional As String
        Property CEF As String
        Property EFA As String
        Property CET As String
    End Class

    Private ReadOnly BDItem As [Shared].BdItem

    Public Sub New(bd As [Shared].BdItem)
        BDItem = bd
    End Sub

    Public Sub Save(lista As List(Of Disciplina))
        ' The same props array feeds both the column list and the parameters, so column names and
        ' parameter values stay in the same order.
        Dim props = GetType(Disciplina).GetProperties()
        Dim colunas = props.Select(Function(p) p.Name).ToList()
        ' CodDisc is left out of the SET list because it is the key the WHERE clause matches; with
        ' only CodDisc and Disciplina this would give "Disciplina = @Disciplina".
        Dim sets = String.Join(", ", colunas.Where(Function(c) c <> "CodDisc").Select(Function(c) c & " = @" & c))
        ' One command serves every row: an existing CodDisc is updated and stamped with
        ' ModifiedOn, a missing one is inserted with CreatedOn.
        Dim comando = "IF EXISTS (SELECT 1 FROM DisciplinasMISI WHERE CodDisc = @CodDisc) UPDATE DisciplinasMISI SET " & sets & ", ModifiedOn = GETDATE() WHERE CodDisc = @CodDisc " &
                      "ELSE INSERT INTO DisciplinasMISI (" & String.Join(", ", colunas) & ", CreatedOn) VALUES (@" & String.Join(", @", colunas) & ", GETDATE())"
        For Each d In lista
            ' A property left as Nothing is sent as an empty string rather than NULL; CodDisc is
            ' an Integer and is never Nothing.
            Dim ps = props.Select(Function(p) SQL.Parameter(p.Name, If(p.GetValue(d, Nothing), ""))).ToList()
            ' Each subject runs as its own command, so rows written before a failing one stay
            ' written.
            SQL.X(BDItem, comando, 30, ps)
        Next
    End Sub
End Class
End Namespace
