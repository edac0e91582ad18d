-- 000_CursosUFCD_Dados16.sql: Cursos_UFCD rows, in their plainest form (one row).
IF NOT EXISTS (SELECT 1 FROM Cursos_UFCD WHERE CodigoUFCD = '3487' AND CodigoReferencia = '812187' AND Nivel = 4)
INSERT INTO Cursos_UFCD (CodigoUFCD, UFCD, CargaHorariaUnidade, CodigoReferencia, CodigoArea, Area, Referencial, Nivel, Componente, CreatedOn) VALUES ('3487', N'Língua francesa - informação', 50, '812187', '812', N'Turismo e Lazer', N'Técnico/a de Agências de Viagens e Transportes', 4, N'Tecnológica', GETDATE())
