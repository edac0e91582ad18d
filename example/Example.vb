' The start: does the host's part (the suite's web sites call BDsUpdater the same way).
' Usage: mono Example.exe <pkEscola> <BdItem>...   e.g. mono Example.exe 7 Identidade Imagens
Imports System.Linq
Imports InovarMais.Core.Shared

Module Example
    Function Main(args As String()) As Integer
        Dim pkEscola = Integer.Parse(args(0))
        Dim bds = args.Skip(1).Select(Function(a) CType([Enum].Parse(GetType(BdItem), a, True), BdItem)).ToArray()
        Dim updater As New LorroTix.BDsUpdater(pkEscola, bds)
        For Each bd In bds
            updater.PrepareUpdates(bd)
        Next
        Dim ok = updater.Run()
        For Each bd In bds
            updater.CloseUpdates(bd)
        Next
        Console.WriteLine(If(ok, "OK", "Erro" & vbNewLine & updater.Erro))
        Return If(ok, 0, 1)
    End Function
End Module
