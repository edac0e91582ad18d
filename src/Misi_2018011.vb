' Makes two changes to the MISI database. First, a raw SQL update marks every teaching-level flag
' column of one discipline row with 'x'. Then two UFCD entries for referential 811181 are
' registered through CriaUFCD. Run hands the school key to the inherited MotherRun, and ChildRun
' never reads it.
Namespace LorroTix
Class Misi_2018011
    Inherits MisiHelper
    Implements IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.MISI
        End Get
    End Property


    Public Overrides Function Version() As String
        Return "2018.011"
    End Function
    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
        Get
            Return New Date(2018, 9, 19, 15, 0, 0)
        End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)
        ' Affects only the DisciplinasMISI row whose coddisc is 99915 and sets all 27 flag columns
        ' to 'x'; the tabs inside the string are plain whitespace to SQL. The statement takes no
        ' parameters, hence EmptyParam, and if no row has that code it changes nothing.
        InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.MISI, "update DisciplinasMISI set PreEscolar = 'x',BasReg1C	 = 'x',BasReg2C	 = 'x',BasReg3C	 = 'x',BasRec1C	 = 'x',BasRec2C	 = 'x',BasRec3C	 = 'x',Sec_Regular_CursosGeral	 = 'x',Sec_Regular_CursosCH	 = 'x',Sec_Regular_CursosTecnologicos	 = 'x',Sec_Regular_Artistico	 = 'x',Sec_PlanosProprios	 = 'x',Sec_Profissional	 = 'x',Sec_Recorrente_CursosCH	 = 'x',Sec_Recorrente_CursosTecnologicos	 = 'x',Sec_Recorrente_Artistico	 = 'x',CEF	 = 'x',EFA	 = 'x',Artistico_Musica	 = 'x',Artistico_Danca	 = 'x',CET	 = 'x',BasVocacional	 = 'x',Sec_Artistico_ArtesVisuaisEAudioVisuais	 = 'x',Sec_Artistico_Musica	 = 'x',Sec_Artistico_Danca	 = 'x',Sec_Recorrente_ArtesVisuaisEAudioVisuais	 = 'x',Sec_Vocacional	 = 'x' where coddisc = 99915", InovarMais.Core.SQL.EmptyParam)

        'Operador de manutenção hoteleira
        CriaUFCD("4742", "Manutenção de equipamentos – princípios básicos", 25, "811181", "811", "Hotelaria e Restauração", "Operador/a de Manutenção Hoteleira", 2)
        CriaUFCD("7850", "Gestão de stocks", 25, "811181", "811", "Hotelaria e Restauração", "Operador/a de Manutenção Hoteleira", 2)
    End Sub
End Class
End Namespace
