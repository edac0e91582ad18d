Imports InovarMais.Core


Namespace LorroTix

    ''' <summary>
    ''' Upgrade step 2012.117. It corrects discipline 431 and replaces it in curriculum 375.
    ''' </summary>
    Friend Class Regular_2012117 : Inherits RegularHelper : Implements IUpdateBD


        Public ReadOnly Property Bd As [Shared].BdItem Implements IUpdateBD.Bd
            Get
                Return [Shared].BdItem.Regular
            End Get
        End Property

        Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
            Get
                Return New Date(2013, 9, 13, 18, 53, 0)
            End Get
        End Property

        Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run
            MotherRun(pkEscola)
        End Sub

        ''' <summary>
        ''' The rename matches only while NomeReduzido still holds the old text, so a repeat run
        ''' changes nothing. The repoint joins C_Curso to its matrix rows on PK_Curso = FK_Curso and
        ''' moves only curriculum 375's rows from 431 to 32. Once done, no 431 rows remain there,
        ''' and 382 to 384 keep 431. By() has single quotes doubled before going into the SQL
        ''' literal.
        ''' </summary>
        Public Overrides Sub ChildRun(pkEscola As Integer)
            'corrigir nome disciplina quimica
            SQL.X([Shared].BdItem.Regular, $"UPDATE C_Disciplina SET NomeReduzido = 'F.Q.', Sigla = 'FQ', ModifiedBy = '{Replace(By(), "'", "''")}', ModifiedOn = GETDATE() WHERE PK_Disciplina = 431 AND NomeReduzido = 'Est. Org. Trat. Dados'", SQL.EmptyParam)
            'reduzir horas fqa
            SQL.X([Shared].BdItem.Regular, $"UPDATE C_MatrizCurricular SET FK_Disciplina = 32, ModifiedBy = '{Replace(By(), "'", "''")}', ModifiedOn = GETDATE() FROM C_Curso JOIN C_MatrizCurricular ON PK_Curso = FK_Curso WHERE Codigo_Interno = 375 AND FK_Disciplina = 431", SQL.EmptyParam)
        End Sub

        ''' <summary>
        ''' The step number matches the class name.
        ''' </summary>
        Public Overrides Function Version() As String
            Return "2012.117"
        End Function
    End Class

End Namespace
