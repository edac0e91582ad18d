-- 000_CursosUFCD_Dados13.sql: Cursos_UFCD rows, in their plainest form (one row).
IF NOT EXISTS (SELECT 1 FROM Cursos_UFCD WHERE CodigoUFCD = '3487' AND CodigoReferencia = '812187' AND Nivel = 4)
INSERT INTO Cursos_UFCD (CodigoUFCD, UFCD, CargaHorariaUnidade, CodigoReferencia, CodigoArea, Area, Referencial, Nivel, Componente, CreatedOn) VALUES ('3487', N'L+AO0-ngua francesa - informa+AOcA4w-o', 50, '812187', '812', N'Turismo e Lazer', N'T+AOk-cnico/a de Ag+AOo-ncias de Viagens e Transportes', 4, N'Tecnol+APM-gica', GETDATE())
