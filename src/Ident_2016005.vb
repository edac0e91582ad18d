Imports InovarMais.Core
Imports InovarMais.Core.Extensions
Imports InovarMais.Core.Shared
Imports i9.Services
Imports ServiceStack.OrmLite

Namespace LorroTix
Partial Friend Class Ident_2016005

    Inherits LorroTix.IdentHelper
    Implements LorroTix.IUpdateBD

    ''' <summary>
    ''' Points the step at BdItem.BD, the same database item that each of the three update steps
    ''' here returns.
    ''' </summary>
    Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements LorroTix.IUpdateBD.Bd
        Get
            Return InovarMais.Core.Shared.BdItem.BD
        End Get
    End Property

    ''' <summary>
    ''' A fixed timestamp that is rebuilt as a new value on each read, so it is the same every time
    ''' it is read.
    ''' </summary>
    Public ReadOnly Property CreatedOn As Date Implements LorroTix.IUpdateBD.CreatedOn
        Get
            Return New DateTime(2016, 4, 28, 14, 50, 0)
        End Get
    End Property


    ''' <summary>
    ''' The interface entry point does nothing itself; it passes the school key unchanged to
    ''' MotherRun in the base class.
    ''' </summary>
    Sub Run(ByVal pkEscola As Integer) Implements LorroTix.IUpdateBD.Run
        MotherRun(pkEscola)
    End Sub


    ''' <summary>
    ''' Creates the pre-enrolment table with no existence check.
    ''' </summary>
    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

        ' Maps each column name to its type. CriaTabela receives the whole dictionary, so adding a
        ' column means adding a key here.
        Dim d As New Dictionary(Of String, BDs.DataType)

        d("FK_Aluno") = BDs.DataType.INT
        d("AnoLetivo") = BDs.DataType.INT
        d("NumIdentificacao") = BDs.DataType.VARCHAR_255
        d("Nome") = BDs.DataType.VARCHAR_500
        d("Respostas") = BDs.DataType.VARCHAR_8000


        ' Respostas is VARCHAR_8000, the widest type used in these steps. Nothing here checks
        ' whether D_PreMatricula already exists.
        CriaTabela("D_PreMatricula", d, "")

    End Sub

    ''' <summary>
    ''' The version label for this step: the digits of the class name, with a dot after the year.
    ''' </summary>
    Public Overrides Function Version() As String
        Return "2016.005"
    End Function
End Class
End Namespace
