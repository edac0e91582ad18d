' Reads and writes meeting minutes ("Atas") together with their child "OutrosElementos" rows, and
' builds teacher pick-lists for a group or a department. Every Atas read loads the children with a
' separate query per record. Save and Delete keep the children in step with their parent. The
' teacher-list methods return a dictionary in which keys -1 and -2 are header labels inserted
' before each section, followed by teacher ids mapped to names.
Imports LorroTix.IdentOrmModel
Imports LorroTix.TORMERIO
Imports SubSonic
Imports ServiceStack
Imports ServiceStack.OrmLite
Imports InovarMais.Core.Shared

Namespace LorroTix.DataAcessFactorys
Partial Public Class AtasDepartamentoFactory
#Region "DEPARTAMETNO - COORDENADOR - LISTA DE PROFESSORES DO GRUPO"

    ''' <summary>
    ''' The department with idDep must exist; otherwise dep is Nothing when IdCoordenador is read.
    ''' </summary>
    Public Shared Function GetCoordenadorDepartamento(idDep As Integer) As Integer
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            Dim dep = db.FirstOrDefault(Of Departamento)(Function(x) x.Id = idDep)
            Return dep.IdCoordenador
        End Using
    End Function

    Public Shared Function GetListaProfessoresGrupo(grupo As String) As Dictionary(Of Integer, String)
        ' Only teachers whose Apagado flag is 0 are considered for either section.
        Dim tmpListaProfessores = New ProfessorCollection().Where(Professor.Columns.Apagado, 0).Load().ToList()

        Dim res = New Dictionary(Of Integer, String)()
        Dim outros = New List(Of Professor)()
        Dim profsGrupoColl = New ProfessorGrupoCollection().Where(ProfessorGrupo.Columns.IdEnumGrupo, grupo).Load()
        Dim profsGrupoIds = profsGrupoColl.Select(Function(x) x.Fk_Professor)


        ' Keeps only non-deleted teachers whose id appears among the group's ProfessorGrupo links.
        outros.AddRange(tmpListaProfessores.FindAll(Function(f) profsGrupoIds.Contains(f.Pk_Professor)))

        res(-1) = "<Docentes do grupo>"
        ' Indexer assignment is used instead of Add, so a repeated id overwrites its entry instead
        ' of throwing.
        outros.OrderBy(Function(x) x.Nome).ToList().ForEach(Sub(x) res(x.Pk_Professor) = x.Nome)

        res(-2) = "<Outros>"
        ' Drops teachers already listed above, so each teacher appears in just one section.
        tmpListaProfessores.RemoveAll(Function(f) outros.Select(Function(x) x.Pk_Professor).Contains(f.Pk_Professor))
        tmpListaProfessores.OrderBy(Function(x) x.Nome).ToList().ForEach(Sub(x) res(x.Pk_Professor) = x.Nome)

        Return res
    End Function

#End Region

#Region "DEPARTAMETNO - COORDENADOR - LISTA DE PROFESSORES DO DEPARTAMENTO"

    Public Shared Function GetListaProfessoresDepartamento(idDepartamento As Integer) As Dictionary(Of Integer, String)
        Dim dep = DepartamentosFactory.GetById(idDepartamento)
        Dim tmpListaProfessores = New ProfessorCollection().Where(Professor.Columns.Apagado, 0).Load().ToList()
        Dim res = New Dictionary(Of Integer, String)()
        Dim outros = New List(Of Professor)()

        ' The coordinator is added to the first section only if found among non-deleted teachers;
        ' a coordinator who is also a group member is added twice, which the indexer assignment
        ' below collapses to one entry.
        Dim coordenador = tmpListaProfessores.FirstOrDefault(Function(x) x.Pk_Professor = dep.IdCoordenador)
        If coordenador IsNot Nothing Then
            outros.Add(coordenador)
        End If

        ' Matches links whose group is any of the department's groups, using an IN comparison.
        Dim profsColl = New ProfessorGrupoCollection() _
            .Where(ProfessorGrupo.Columns.IdEnumGrupo, Comparison.In, dep.Grupos.Select(Function(x) x.Grupo).ToList()).Load()
        Dim profsIds = profsColl.Select(Function(x) x.Fk_Professor)

        outros.AddRange(tmpListaProfessores.FindAll(Function(f) profsIds.Contains(f.Pk_Professor)))

        res(-1) = "<Docentes do departamento>"
        outros.OrderBy(Function(x) x.Nome).ToList().ForEach(Sub(x) res(x.Pk_Professor) = x.Nome)

        res(-2) = "<Outros>"
        tmpListaProfessores.RemoveAll(Function(f) outros.Select(Function(x) x.Pk_Professor).Contains(f.Pk_Professor))
        tmpListaProfessores.OrderBy(Function(x) x.Nome).ToList().ForEach(Sub(x) res(x.Pk_Professor) = x.Nome)

        Return res
    End Function

#End Region

#Region "ATAS"

    ''' <summary>
    ''' The ata must exist, since its OutrosElementos are set right after the lookup.
    ''' </summary>
    Public Shared Function GetAta(idAta As Integer) As Atas
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            Dim ata = db.FirstOrDefault(Of Atas)(Function(x) x.Id = idAta)
            ata.OutrosElementos = db.Select(Of AtasOutrosElementos)(Function(x) x.IdAta = idAta)
            Return ata
        End Using
    End Function

    Public Shared Function GetAtasDoCurso(idCurso As Integer, app As AppItem) As List(Of Atas)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            ' Filters on Tipo 3 together with the course and the app.
            Dim lista = db.Select(Of Atas)(Function(x) x.Tipo = 3 AndAlso x.IdCurso = idCurso AndAlso x.App = app)
            For Each ata In lista
                ata.OutrosElementos = db.Select(Of AtasOutrosElementos)(Function(x) x.IdAta = ata.Id)
            Next

            Return lista
        End Using
    End Function

    Public Shared Function GetAtasDoDepartamentoSupervisor(idDepartamento As Integer, anoLetivo As Integer) As List(Of Atas)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            Dim minmax = GetMinMaxDates(anoLetivo)
            Dim data1 = minmax.Item1
            Dim data2 = minmax.Item2

            ' Filters on Tipo 1 and the school-year date range, with both bounds inclusive.
            Dim lista = db.Select(Of Atas)(Function(x) x.Tipo = 1 AndAlso x.IdDepartamento = idDepartamento AndAlso x.Data >= data1 AndAlso x.Data <= data2)
            For Each ata In lista
                ata.OutrosElementos = db.Select(Of AtasOutrosElementos)(Function(x) x.IdAta = ata.Id)
            Next

            Return lista
        End Using
    End Function

    ''' <summary>
    ''' For anoLetivo 2023 this gives 1 Sep 2023 to 31 Aug 2024, both at midnight, so a Data on 31
    ''' August with a later time of day falls outside the range.
    ''' </summary>
    Public Shared Function GetMinMaxDates(anoLetivo As Integer) As Tuple(Of Date, Date)
        Return Tuple.Create(New DateTime(anoLetivo, 9, 1), New DateTime(anoLetivo + 1, 8, 31))
    End Function

    Public Shared Function [Get]() As List(Of Atas)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            Dim res = db.Select(Of Atas)()

            For Each ata In res
                ata.OutrosElementos = db.Select(Of AtasOutrosElementos)(Function(x) x.IdAta = ata.Id)
            Next

            Return res
        End Using
    End Function

    Public Shared Sub Save(o As Atas, user As String)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            ' The o.Id read after this save is used as the parent key for the children.
            db.Save(o, user)
            ' Children are replaced wholesale: all existing rows are removed, then the current
            ' list is inserted.
            db.Delete(Of AtasOutrosElementos)(Function(x) x.IdAta = o.Id)
            For Each el In o.OutrosElementos
                ' Resetting Id to 0 makes each child save as a new row after the delete above.
                el.Id = 0
                el.IdAta = o.Id
                db.Save(el, user)
            Next
        End Using
    End Sub

    Public Shared Sub Delete(o As Atas)
        Using db = IdentDataConnection.DBFactory.OpenDbConnection
            ' Children are removed before the parent, so no rows are left pointing to a removed
            ' ata.
            db.Delete(Of AtasOutrosElementos)(Function(x) x.IdAta = o.Id)
            db.Delete(o)
        End Using
    End Sub

#End Region

End Class
End Namespace
