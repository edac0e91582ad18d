' Creates the Z_TipoIdentificacao table with two VARCHAR_255 columns and, when creation reports
' True, seeds six identification types in one batched SQL call on BdItem.NetGlobal, with Run
' passing its work to the base class.
Imports InovarMais.Core
Imports InovarMais.Core.Shared
Imports InovarMais.Core.Cache
Imports SubSonic
Namespace LorroTix

    Class Regular_2012201
        Inherits LorroTix.RegularHelper
        Implements LorroTix.IUpdateBD


        Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
            Get
                Return BdItem.NetGlobal
            End Get
        End Property
        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2015, 1, 9, 17, 35, 0)
            End Get
        End Property
        ''' <summary>
        ''' Passes the school key straight to the base class's MotherRun.
        ''' </summary>
        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MyBase.MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)

            Dim columns = New Dictionary(Of String, BDs.DataType)
            columns("Designacao") = BDs.DataType.VARCHAR_255
            columns("Abreviatura") = BDs.DataType.VARCHAR_255

            ' Seeding happens only when CriaTabela returns True; on False nothing is inserted.
            If CriaTabela("Z_TipoIdentificacao", columns, "") Then

                Dim sql = "INSERT INTO Z_TipoIdentificacao (Designacao, Abreviatura) VALUES "
                ' Each statement repeats the INSERT prefix and ends in a semicolon, so one X call
                ' runs all six; the last row has an empty abbreviation.
                Dim extra = sql & "('Bilhete de Identidade', 'B.I.'); " & _
                            sql & "('Cédula Pessoal','Ced.'); " & _
                            sql & "('Passaporte', 'Pass.'); " & _
                            sql & "('Autorização Residência', 'A.R.'); " & _
                            sql & "('Cartão Cidadão', 'C.C.'); " & _
                            sql & "('Outro', ''); "
                InovarMais.Core.SQL.X(BdItem.NetGlobal, extra, InovarMais.Core.SQL.EmptyParam)
            End If
        End Sub

        Public Overrides Function Version() As String
            Return "2012.201"
        End Function

    End Class
End Namespace
