' Deletes Caraterizacao entries from _NewModelPersistence in the Identificacao database when the
' second '#' segment of the key is a number of at least 2019. Keys are read, de-duplicated and
' filtered in memory, then removed with a single DELETE. Nothing happens if the table is missing
' or if no key qualifies.
Namespace LorroTix

    Class Ident_2019010
        Inherits IdentHelper
        Implements IUpdateBD

        Public ReadOnly Property Bd As InovarMais.Core.Shared.BdItem Implements IUpdateBD.Bd
            Get
                Return InovarMais.Core.Shared.BdItem.Identificacao
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2019, 7, 2, 10, 5, 0)
            End Get
        End Property

        Public Overrides Function Version() As String
            Return "2019.010"
        End Function

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            If Not VerificaExisteTabela("_NewModelPersistence", "") Then Return

            Dim sqlGetCaraterizacao = "select Pk_NewModelPersistence ID from _NewModelPersistence where Pk_NewModelPersistence like '%Caraterizacao#%'"
            Dim dt = InovarMais.Core.SQL.Q(InovarMais.Core.Shared.BdItem.Identificacao, sqlGetCaraterizacao, InovarMais.Core.SQL.EmptyParam)

            Dim caraterizacoes = InovarMais.Core.Extensions.Data.DataTables.Distinct(Of String)(dt, "ID")
            Dim result As New List(Of String)

            ' Each key is split on '#'. For example, 'Caraterizacao#2020#X' yields segment 2020
            ' and is kept, while 'Caraterizacao#2018' or 'Caraterizacao#abc' is skipped.
            For Each carat In caraterizacoes
                Dim split = carat.Split("#"c)
                If split.Count < 2 Then Continue For
                If Not IsNumeric(split(1)) Then Continue For
                If CInt(split(1)) < 2019 Then Continue For
                result.Add(carat)
            Next

            If result.Any Then
                ' Each key is wrapped in single quotes with any inner apostrophes doubled, so keys
                ' containing an apostrophe still form valid literals in the IN list.
                Dim sql = "delete from _NewModelPersistence where Pk_NewModelPersistence in (" & String.Join(",", result.Select(Function(x) "'" & x.Replace("'", "''") & "'")) & ")"
                InovarMais.Core.SQL.X(InovarMais.Core.Shared.BdItem.Identificacao, sql, InovarMais.Core.SQL.EmptyParam)
            End If

        End Sub

    End Class

End Namespace
