Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Extensions.Collections
Imports InovarMais.Core.Extensions.Data

Namespace LorroTix
''' <summary>
''' Adds two secondary subject types and two new subjects, then, where the check finds no such
''' course, creates the course for decree 9128 with its 64 curriculum entries and their
''' distribution.
''' </summary>
Friend Class Regular_2012460
    Inherits RegularHelper
    Implements IUpdateBD

    ''' <summary>
    ''' Reports BdItem.Inovar as this update's database. The type and subject inserts in ChildRun
    ''' also name BdItem.Inovar directly, while the three option-group lookups read BdItem.Escola.
    ''' </summary>
    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
        Get
            ' The value is fixed, so every instance reports the same database no matter which
            ' school key Run receives.
            Return BdItem.Inovar
        End Get
    End Property

    ''' <summary>
    ''' Returns a constant version label whose digits, without the dot, match the class name.
    ''' </summary>
    Public Overrides Function Version() As String
        ' If this label changes, change the class name with it so the two keep matching.
        Return "2012.460"
    End Function

    ''' <summary>
    ''' Returns a constant timestamp. The getter builds a new DateTime on each read and does not
    ''' consult the clock.
    ''' </summary>
    Public ReadOnly Property CreatedOn As DateTime Implements IUpdateBD.CreatedOn
        Get
            ' Named arguments make the field order explicit, and seconds are set to zero.
            Return New DateTime(year:=2024, month:=12, day:=6, hour:=10, minute:=30, second:=0)
        End Get
    End Property

    ''' <summary>
    ''' Run only passes the school key on, unchanged, to the inherited MotherRun.
    ''' </summary>
    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
        ' ChildRun receives the same parameter but never reads it; everything it writes comes from
        ' literals and the three option-group lookups.
        MotherRun(pkEscola)
    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: two type inserts, two subject creations, three option-group
    ''' lookups, then the course and its matrix only if VerificaSeCursoExiste(9128) is false. The
    ''' first two steps run again on every call.
    ''' </summary>
    Public Overrides Sub ChildRun(pkEscola As Integer)

        'Tipos de Disciplina
        SQL.X(BdItem.Inovar, "insert into c_tipodisciplinasecundario (designacao) values ('Componente Comum')", SQL.EmptyParam)
        ' These inserts and the subject creation below are not guarded by the course check.
        SQL.X(BdItem.Inovar, "insert into c_tipodisciplinasecundario (designacao) values ('Componente Específica')", SQL.EmptyParam)

        ' Subject ids 1355 and 1356 are fixed here and used again by the matrix entries with order
        ' 22 and 23, so they have to be created before the matrix.
        CriaDisciplina(1355, "Literacia e Dados", "Lit. Dados", "L.D.", 1, False)
        ' The same call shape as the previous subject, with id 1356, which order 23 of the matrix
        ' refers to later.
        CriaDisciplina(1356, "Projeto Pessoal", "Proj. P.", "P.P.", 1, False)

        ' Despacho
        Dim despacho = "Despacho n.º 9128/2024, 12 de agosto"


        'Tipos de disciplinas
        'Ling. Estrangeira I
        Dim sqlFormat = "SELECT Pk_GrupoOpcaoDisciplinar FROM GrupoOpcaoDisciplinar WHERE Designacao = '{0}'"
        ' The three query strings and the three group ids are declared up front and each is
        ' assigned exactly once below.
        Dim Sql1 As String
        Dim Sql2 As String
        Dim Sql3 As String
        Dim grupoOpcaoLE1 As Integer
        Dim grupoOpcaoLE2 As Integer
        Dim grupoOpcaoLE3 As Integer

        ' String.Format places the designation inside the quoted literal, so this produces WHERE
        ' Designacao = 'Língua Estrangeira I'. Any match must be exact, accents and the trailing
        ' roman numeral included.
        Sql1 = String.Format(sqlFormat, "Língua Estrangeira I")
        ' Option groups are resolved by their exact designation in the school database; the three
        ' ids are what separate the language entries below.
        grupoOpcaoLE1 = SQL.Q(BdItem.Escola, Sql1, SQL.EmptyParam).FirstCell(Of Integer)(0)

        ' Same template with the numeral II, sent to the school database.
        Sql2 = String.Format(sqlFormat, "Língua Estrangeira II")
        ' The lookup runs even when the course already exists, although its result is only used
        ' inside the If block.
        grupoOpcaoLE2 = SQL.Q(BdItem.Escola, Sql2, SQL.EmptyParam).FirstCell(Of Integer)(0)

        ' The third and last designation, with numeral III.
        Sql3 = String.Format(sqlFormat, "Língua Estrangeira III")
        ' After this, the three group ids are the only values in the matrix that come from the
        ' database rather than from literals.
        grupoOpcaoLE3 = SQL.Q(BdItem.Escola, Sql3, SQL.EmptyParam).FirstCell(Of Integer)(0)

        sqlFormat = "SELECT Pk_TipoDisciplina FROM C_TipoDisciplinaSecundario WHERE Designacao = '{0}'"

        ' Fixed type ids passed to every distribution call; no id is read back from the inserts
        ' above.
        Dim tipoComum = 36
        ' The variable name is used as written. It is passed to every distribution call for orders
        ' 24 to 64, while 36 goes to orders 1 to 23.
        Dim tipoEscpecifica = 37

        ' Cria o curso para quem ainda não o tem
        If Not VerificaSeCursoExiste(9128) Then

            ' Every matrix entry below is attached to this returned course key.
            Dim CursoPk As Integer = CriaCursoSecundario(despacho, despacho, 9128)
            'componentes de curriculo Comuns
            Dim DisciplinaPk_1 As Integer = CriaMatrizSecundario(CursoPk, 168, 1, "Comum", 12, 0)
            'disciplinas de LE
            Dim DisciplinaPk_2 As Integer = CriaMatrizSecundario(CursoPk, 13, 2, "Comum", 1, grupoOpcaoLE1)
            ' Within each language group, the six subject ids always come in the same sequence:
            ' 13, 14, 15, 16, 857, 504. With the fifth argument set to 1, the first group takes
            ' orders 2 to 7.
            Dim DisciplinaPk_3 As Integer = CriaMatrizSecundario(CursoPk, 14, 3, "Comum", 1, grupoOpcaoLE1)
            Dim DisciplinaPk_4 As Integer = CriaMatrizSecundario(CursoPk, 15, 4, "Comum", 1, grupoOpcaoLE1)
            Dim DisciplinaPk_5 As Integer = CriaMatrizSecundario(CursoPk, 16, 5, "Comum", 1, grupoOpcaoLE1)
            Dim DisciplinaPk_6 As Integer = CriaMatrizSecundario(CursoPk, 857, 6, "Comum", 1, grupoOpcaoLE1)
            Dim DisciplinaPk_7 As Integer = CriaMatrizSecundario(CursoPk, 504, 7, "Comum", 1, grupoOpcaoLE1)
            ' The same six subject ids repeat under the second group. Each order is the matching
            ' first-group order plus 6, so subject 13 moves from order 2 to order 8.
            Dim DisciplinaPk_8 As Integer = CriaMatrizSecundario(CursoPk, 13, 8, "Comum", 1, grupoOpcaoLE2)
            Dim DisciplinaPk_9 As Integer = CriaMatrizSecundario(CursoPk, 14, 9, "Comum", 1, grupoOpcaoLE2)
            Dim DisciplinaPk_10 As Integer = CriaMatrizSecundario(CursoPk, 15, 10, "Comum", 1, grupoOpcaoLE2)
            Dim DisciplinaPk_11 As Integer = CriaMatrizSecundario(CursoPk, 16, 11, "Comum", 1, grupoOpcaoLE2)
            Dim DisciplinaPk_12 As Integer = CriaMatrizSecundario(CursoPk, 857, 12, "Comum", 1, grupoOpcaoLE2)
            Dim DisciplinaPk_13 As Integer = CriaMatrizSecundario(CursoPk, 504, 13, "Comum", 1, grupoOpcaoLE2)
            ' The third pass adds 12 to the first-group orders, giving orders 14 to 19, so the
            ' three groups together hold 18 entries.
            Dim DisciplinaPk_14 As Integer = CriaMatrizSecundario(CursoPk, 13, 14, "Comum", 1, grupoOpcaoLE3)
            Dim DisciplinaPk_15 As Integer = CriaMatrizSecundario(CursoPk, 14, 15, "Comum", 1, grupoOpcaoLE3)
            Dim DisciplinaPk_16 As Integer = CriaMatrizSecundario(CursoPk, 15, 16, "Comum", 1, grupoOpcaoLE3)
            Dim DisciplinaPk_17 As Integer = CriaMatrizSecundario(CursoPk, 16, 17, "Comum", 1, grupoOpcaoLE3)
            Dim DisciplinaPk_18 As Integer = CriaMatrizSecundario(CursoPk, 857, 18, "Comum", 1, grupoOpcaoLE3)
            Dim DisciplinaPk_19 As Integer = CriaMatrizSecundario(CursoPk, 504, 19, "Comum", 1, grupoOpcaoLE3)

            ' Entries outside an option group pass 0 as the group.
            Dim DisciplinaPk_20 As Integer = CriaMatrizSecundario(CursoPk, 185, 20, "Comum", 12, 0)
            ' Like orders 1 and 20, this entry passes 12 as the fifth argument, while the language
            ' entries pass 1.
            Dim DisciplinaPk_21 As Integer = CriaMatrizSecundario(CursoPk, 20, 21, "Comum", 12, 0)
            ' This refers to the subject that CriaDisciplina created with id 1355 at the top of
            ' ChildRun. Because that creation is not guarded, the id is in place whether or not
            ' the course is new.
            Dim DisciplinaPk_22 As Integer = CriaMatrizSecundario(CursoPk, 1355, 22, "Comum", 12, 0)
            ' This is the last common entry, so the common part totals 23: order 1, the 18
            ' language entries, and orders 20 to 23.
            Dim DisciplinaPk_23 As Integer = CriaMatrizSecundario(CursoPk, 1356, 23, "Comum", 12, 0)

            ' Each entry gets exactly one distribution call with the key it returned; the second
            ' argument is True only for orders 1 to 19.
            CriaDistribuicaoSec(DisciplinaPk_1, True, tipoComum, 1, 1, 1)
            ' All 18 language entries share the same arguments, 1, 1, 0. In the common part, only
            ' orders 1, 22 and 23 end with 1.
            CriaDistribuicaoSec(DisciplinaPk_2, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_3, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_4, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_5, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_6, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_7, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_8, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_9, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_10, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_11, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_12, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_13, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_14, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_15, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_16, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_17, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_18, True, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_19, True, tipoComum, 1, 1, 0)

            ' From here on, the second argument is False. Orders 20 to 23 keep tipoComum, but they
            ' differ from the language entries in that flag.
            CriaDistribuicaoSec(DisciplinaPk_20, False, tipoComum, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_21, False, tipoComum, 1, 1, 0)
            ' The two subjects created by this update end with 1, like order 1; orders 20 and 21
            ' end with 0.
            CriaDistribuicaoSec(DisciplinaPk_22, False, tipoComum, 1, 1, 1)
            CriaDistribuicaoSec(DisciplinaPk_23, False, tipoComum, 1, 1, 1)

            'disciplinas de tipo variavel
            Dim DisciplinaPk_24 As Integer = CriaMatrizSecundario(CursoPk, 192, 24, "Especifica", 1, 0)
            ' Every specific entry passes "Especifica", 1 and group 0. The subject ids are not in
            ' ascending order, so the order number is the only sequence here.
            Dim DisciplinaPk_25 As Integer = CriaMatrizSecundario(CursoPk, 193, 25, "Especifica", 1, 0)
            Dim DisciplinaPk_26 As Integer = CriaMatrizSecundario(CursoPk, 187, 26, "Especifica", 1, 0)
            Dim DisciplinaPk_27 As Integer = CriaMatrizSecundario(CursoPk, 203, 27, "Especifica", 1, 0)
            Dim DisciplinaPk_28 As Integer = CriaMatrizSecundario(CursoPk, 1006, 28, "Especifica", 1, 0)
            Dim DisciplinaPk_29 As Integer = CriaMatrizSecundario(CursoPk, 194, 29, "Especifica", 1, 0)
            Dim DisciplinaPk_30 As Integer = CriaMatrizSecundario(CursoPk, 195, 30, "Especifica", 1, 0)
            Dim DisciplinaPk_31 As Integer = CriaMatrizSecundario(CursoPk, 214, 31, "Especifica", 1, 0)
            Dim DisciplinaPk_32 As Integer = CriaMatrizSecundario(CursoPk, 196, 32, "Especifica", 1, 0)
            Dim DisciplinaPk_33 As Integer = CriaMatrizSecundario(CursoPk, 204, 33, "Especifica", 1, 0)
            Dim DisciplinaPk_34 As Integer = CriaMatrizSecundario(CursoPk, 197, 34, "Especifica", 1, 0)
            ' Subject 12 sits among ids in the 180 to 220 range. The order argument, not the id,
            ' sets its place at 35.
            Dim DisciplinaPk_35 As Integer = CriaMatrizSecundario(CursoPk, 12, 35, "Especifica", 1, 0)
            Dim DisciplinaPk_36 As Integer = CriaMatrizSecundario(CursoPk, 198, 36, "Especifica", 1, 0)
            Dim DisciplinaPk_37 As Integer = CriaMatrizSecundario(CursoPk, 190, 37, "Especifica", 1, 0)
            Dim DisciplinaPk_38 As Integer = CriaMatrizSecundario(CursoPk, 186, 38, "Especifica", 1, 0)
            Dim DisciplinaPk_39 As Integer = CriaMatrizSecundario(CursoPk, 205, 39, "Especifica", 1, 0)
            Dim DisciplinaPk_40 As Integer = CriaMatrizSecundario(CursoPk, 199, 40, "Especifica", 1, 0)
            Dim DisciplinaPk_41 As Integer = CriaMatrizSecundario(CursoPk, 188, 41, "Especifica", 1, 0)
            Dim DisciplinaPk_42 As Integer = CriaMatrizSecundario(CursoPk, 189, 42, "Especifica", 1, 0)
            Dim DisciplinaPk_43 As Integer = CriaMatrizSecundario(CursoPk, 200, 43, "Especifica", 1, 0)
            Dim DisciplinaPk_44 As Integer = CriaMatrizSecundario(CursoPk, 208, 44, "Especifica", 1, 0)
            Dim DisciplinaPk_45 As Integer = CriaMatrizSecundario(CursoPk, 206, 45, "Especifica", 1, 0)
            Dim DisciplinaPk_46 As Integer = CriaMatrizSecundario(CursoPk, 216, 46, "Especifica", 1, 0)
            Dim DisciplinaPk_47 As Integer = CriaMatrizSecundario(CursoPk, 209, 47, "Especifica", 1, 0)
            Dim DisciplinaPk_48 As Integer = CriaMatrizSecundario(CursoPk, 212, 48, "Especifica", 1, 0)
            ' Subject ids above 1000 occur at orders 28, 49, 50 and 64; otherwise they are listed
            ' like any other.
            Dim DisciplinaPk_49 As Integer = CriaMatrizSecundario(CursoPk, 1022, 49, "Especifica", 1, 0)
            Dim DisciplinaPk_50 As Integer = CriaMatrizSecundario(CursoPk, 1019, 50, "Especifica", 1, 0)
            Dim DisciplinaPk_51 As Integer = CriaMatrizSecundario(CursoPk, 210, 51, "Especifica", 1, 0)
            Dim DisciplinaPk_52 As Integer = CriaMatrizSecundario(CursoPk, 213, 52, "Especifica", 1, 0)
            Dim DisciplinaPk_53 As Integer = CriaMatrizSecundario(CursoPk, 202, 53, "Especifica", 1, 0)
            Dim DisciplinaPk_54 As Integer = CriaMatrizSecundario(CursoPk, 211, 54, "Especifica", 1, 0)
            Dim DisciplinaPk_55 As Integer = CriaMatrizSecundario(CursoPk, 215, 55, "Especifica", 1, 0)
            Dim DisciplinaPk_56 As Integer = CriaMatrizSecundario(CursoPk, 219, 56, "Especifica", 1, 0)
            Dim DisciplinaPk_57 As Integer = CriaMatrizSecundario(CursoPk, 217, 57, "Especifica", 1, 0)
            ' Order 58 uses subject 444 and order 60 uses 379, both outside the 186 to 219 run
            ' that most specific entries use.
            Dim DisciplinaPk_58 As Integer = CriaMatrizSecundario(CursoPk, 444, 58, "Especifica", 1, 0)
            Dim DisciplinaPk_59 As Integer = CriaMatrizSecundario(CursoPk, 218, 59, "Especifica", 1, 0)
            Dim DisciplinaPk_60 As Integer = CriaMatrizSecundario(CursoPk, 379, 60, "Especifica", 1, 0)
            Dim DisciplinaPk_61 As Integer = CriaMatrizSecundario(CursoPk, 201, 61, "Especifica", 1, 0)
            Dim DisciplinaPk_62 As Integer = CriaMatrizSecundario(CursoPk, 191, 62, "Especifica", 1, 0)
            Dim DisciplinaPk_63 As Integer = CriaMatrizSecundario(CursoPk, 207, 63, "Especifica", 1, 0)
            ' This is the 64th and final matrix entry. The distribution calls below use
            ' DisciplinaPk_24 through DisciplinaPk_64, each matched by number to the entry that
            ' returned it.
            Dim DisciplinaPk_64 As Integer = CriaMatrizSecundario(CursoPk, 1055, 64, "Especifica", 1, 0)

            ' Specific entries all pass False and tipoEscpecifica; their last three values are
            ' always 0,0,1 or 1,1,0 or 1,1,1, never all zero.
            CriaDistribuicaoSec(DisciplinaPk_24, False, tipoEscpecifica, 0, 0, 1)
            ' Across all 64 distribution calls, the fourth and fifth values are always equal.
            ' Counting the specific calls: 22 end 0,0,1, 11 end 1,1,0, and 8 end 1,1,1, which
            ' totals 41, one for each of orders 24 to 64.
            CriaDistribuicaoSec(DisciplinaPk_25, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_26, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_27, False, tipoEscpecifica, 1, 1, 0)
            ' Order 28 (subject 1006) is the first specific entry set to 1,1,1, and order 31 is
            ' the next.
            CriaDistribuicaoSec(DisciplinaPk_28, False, tipoEscpecifica, 1, 1, 1)
            CriaDistribuicaoSec(DisciplinaPk_29, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_30, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_31, False, tipoEscpecifica, 1, 1, 1)
            CriaDistribuicaoSec(DisciplinaPk_32, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_33, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_34, False, tipoEscpecifica, 0, 0, 1)
            ' Order 35 (subject 12) takes 1,1,1, the same as orders 28, 31 and 44.
            CriaDistribuicaoSec(DisciplinaPk_35, False, tipoEscpecifica, 1, 1, 1)
            CriaDistribuicaoSec(DisciplinaPk_36, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_37, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_38, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_39, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_40, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_41, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_42, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_43, False, tipoEscpecifica, 0, 0, 1)
            ' Order 44 (subject 208) is set to 1,1,1, while its neighbours, orders 45 to 47, are
            ' set to 1,1,0.
            CriaDistribuicaoSec(DisciplinaPk_44, False, tipoEscpecifica, 1, 1, 1)
            CriaDistribuicaoSec(DisciplinaPk_45, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_46, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_47, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_48, False, tipoEscpecifica, 0, 0, 1)
            ' Orders 49 and 50, subjects 1022 and 1019, both take 1,1,1.
            CriaDistribuicaoSec(DisciplinaPk_49, False, tipoEscpecifica, 1, 1, 1)
            CriaDistribuicaoSec(DisciplinaPk_50, False, tipoEscpecifica, 1, 1, 1)
            CriaDistribuicaoSec(DisciplinaPk_51, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_52, False, tipoEscpecifica, 0, 0, 1)
            ' Order 53 (subject 202) takes 1,1,1, and orders 54 and 55 after it take 1,1,0.
            CriaDistribuicaoSec(DisciplinaPk_53, False, tipoEscpecifica, 1, 1, 1)
            CriaDistribuicaoSec(DisciplinaPk_54, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_55, False, tipoEscpecifica, 1, 1, 0)
            CriaDistribuicaoSec(DisciplinaPk_56, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_57, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_58, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_59, False, tipoEscpecifica, 0, 0, 1)
            ' Order 60 (subject 379) is the last specific entry set to 1,1,1; orders 61 to 64
            ' after it all end 0,0,1.
            CriaDistribuicaoSec(DisciplinaPk_60, False, tipoEscpecifica, 1, 1, 1)
            CriaDistribuicaoSec(DisciplinaPk_61, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_62, False, tipoEscpecifica, 0, 0, 1)
            CriaDistribuicaoSec(DisciplinaPk_63, False, tipoEscpecifica, 0, 0, 1)
            ' This is the last distribution. Every matrix entry created inside the If has now
            ' received exactly one CriaDistribuicaoSec call, and nothing else in ChildRun follows
            ' the block.
            CriaDistribuicaoSec(DisciplinaPk_64, False, tipoEscpecifica, 0, 0, 1)

        End If

    End Sub

End Class
End Namespace
