' Registers twelve disciplines with English names under the consecutive keys 993 to 1004, through
' the inherited CriaDisciplina. Each call passes 1 and True as its last two arguments, where the
' disciplines added in the acabamentos update pass 1 and False.
Imports InovarMais.Core.Shared

Namespace LorroTix
Class Regular_2012272
    Inherits RegularHelper
    Implements LorroTix.IUpdateBD

    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return BdItem.Colegio
        End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New Date(2017, 2, 23, 17, 24, 00)
        End Get
    End Property


    Public Sub Run(pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub

    Public Overrides Sub ChildRun(pkEscola As Integer)

        ' The arguments run key, full name, short name and abbreviation. For short names such as
        ' PT and MAT, the short name and the abbreviation are the same text.
        CriaDisciplina(993, "Portuguese", "PT", "PT", 1, True)
        CriaDisciplina(994, "English", "ENG", "ENG", 1, True)
        CriaDisciplina(995, "Maths", "MAT", "MAT", 1, True)
        CriaDisciplina(996, "ICT", "ICT", "ICT", 1, True)
        CriaDisciplina(997, "PE", "PE", "PE", 1, True)
        CriaDisciplina(998, "Global Perspectives", "Glob. Persp.", "GP", 1, True)
        ' The keys continue past 999 into four digits from Biology onward, still one apart.
        CriaDisciplina(999, "Physics", "Phys.", "P.", 1, True)
        CriaDisciplina(1000, "Biology", "Bio.", "B.", 1, True)
        CriaDisciplina(1001, "Chemistry", "Chem.", "C.", 1, True)
        CriaDisciplina(1002, "Geography", "Geo.", "G.", 1, True)
        CriaDisciplina(1003, "History", "Hist.", "H.", 1, True)
        CriaDisciplina(1004, "Economics", "Econ.", "E.", 1, True)


    End Sub


    Public Overrides Function Version() As String
        Return "2012.272"
    End Function

End Class
End Namespace
