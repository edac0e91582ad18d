' Defines update step 2012.116 for the Regular database. It passes discipline 536 with its names
' to CriaDisciplina. It then repoints C_MatrizCurricular rows from discipline 530 to 536, but only
' for courses whose Codigo_Interno is between 380 and 384.
Imports InovarMais.Core
Imports InovarMais.Core.Extensions


Namespace LorroTix

    Friend Class Regular_2012116 : Inherits RegularHelper : Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Regular
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 10, 18, 35, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        Public Overrides Sub ChildRun(pkEscola As Integer)
            CriaDisciplina(536, "Preparação, pintura e revestimentos decorativos em superfícies de alvenaria", "P.P.R.D.S.A.", "PPRDSA", 1, False)
            ' This runs after the CriaDisciplina call for 536, so that call is complete before any
            ' rows refer to 536. BETWEEN is inclusive and covers 380, 381, 382, 383 and 384.
            ' Quotes in By() are doubled before the value is placed in the text.
            SQL.X([Shared].BdItem.Regular, $"update c_matrizcurricular set fk_disciplina = 536, modifiedby = '{Replace(By(), "'", "''")}', modifiedon = getdate() from c_curso join c_matrizcurricular on pk_curso=fk_curso where codigo_interno between 380 and 384 and fk_disciplina = 530", SQL.EmptyParam)
        End Sub

        Public Overrides Function Version() As String
            Return "2012.116"
        End Function
    End Class

End Namespace
