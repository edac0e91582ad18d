' Two schema update steps that create tables and add columns; each returns True on success, or
' logs a numbered error and returns False.
Imports i9.Services._9Utils.Utils
Imports System.Data.SqlClient

Namespace LorroTix.DALENSINOBASICO
    Partial Public Class ActualizacaoService

        Private Function Actualiza_2010_05_10() As Boolean
            Try


                CriaTabela("D_ExportacaoMISI")

            Catch ex As Exception
                EscreveLogErro("2010.012", ex.Message)
                Return False
            End Try

            Return True
        End Function

        Private Function Actualiza_2010_05_11() As Boolean

            Try

                CriaTabela("M_MatriculaTransferida")

                CriaCampo("Despacho50_2005", "M_Matricula", "INT NULL")

                ' DEFAULT 0 lets this NOT NULL column be added even when C_Curso already has rows.
                CriaCampo("FK_CEFAreaFormacao", "C_Curso", "INT NOT NULL DEFAULT 0")

            Catch ex As Exception
                ' A failure in any of the three steps above is logged here under code 2010.013.
                EscreveLogErro("2010.013", ex.Message)
                Return False
            End Try

            Return True

        End Function


    End Class

End Namespace
