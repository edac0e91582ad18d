' Renames the sector with code 10#05 and its eight child codes 10#05#01 to 10#05#08 through
' DALSASE.ActualizacaoService, dropping "D.I." from each old name. It then changes the type of the
' same nine sectors from AEDT to AEDA. ChildRun makes all the calls on one service instance, and
' Run hands the school id to the inherited MotherRun.
Imports InovarMais.Core.Shared

Namespace LorroTix
  Friend Class Gallerex_2009134
    Inherits GallerexHelper
    Implements IUpdateBD

    Public Overrides Sub ChildRun(ByVal pkEscola As Integer)

      Dim service = New DALSASE.ActualizacaoService
      ' Each rename passes AEDT as the type along with the code. The sectors carry AEDT until the
      ' AlteraTipoSetor calls below change it, which is why the renames come first.
      service.AlteraNomeSetor("10#05", "AEDT", "Aux. Econ. D.I. (Alojamento)", "Aux. Econ. (Alojamento)")
      service.AlteraNomeSetor("10#05#01", "AEDT", "Aux. Econ. D.I. (Alojamento) - Pré-Escolar", "Aux. Econ. (Alojamento) - Pré-Escolar")
      service.AlteraNomeSetor("10#05#02", "AEDT", "Aux. Econ. D.I. (Alojamento) - 1º Ciclo", "Aux. Econ. (Alojamento) - 1º Ciclo")
      service.AlteraNomeSetor("10#05#03", "AEDT", "Aux. Econ. D.I. (Alojamento) - 2º Ciclo Escalão A", "Aux. Econ. (Alojamento) - 2º Ciclo Escalão A")
      service.AlteraNomeSetor("10#05#04", "AEDT", "Aux. Econ. D.I. (Alojamento) - 2º Ciclo Escalão B", "Aux. Econ. (Alojamento) - 2º Ciclo Escalão B")
      service.AlteraNomeSetor("10#05#05", "AEDT", "Aux. Econ. D.I. (Alojamento) - 3º Ciclo Escalão A", "Aux. Econ. (Alojamento) - 3º Ciclo Escalão A")
      service.AlteraNomeSetor("10#05#06", "AEDT", "Aux. Econ. D.I. (Alojamento) - 3º Ciclo Escalão B", "Aux. Econ. (Alojamento) - 3º Ciclo Escalão B")
      service.AlteraNomeSetor("10#05#07", "AEDT", "Aux. Econ. D.I. (Alojamento) - Ens. Sec. Escalão A", "Aux. Econ. (Alojamento) - Ens. Sec. Escalão A")
      service.AlteraNomeSetor("10#05#08", "AEDT", "Aux. Econ. D.I. (Alojamento) - Ens. Sec. Escalão B", "Aux. Econ. (Alojamento) - Ens. Sec. Escalão B")

      ' These are the same nine codes, in the same order, as the renames above, so every renamed
      ' sector also gets its new type.
      service.AlteraTipoSetor("10#05", "AEDT", "AEDA")
      service.AlteraTipoSetor("10#05#01", "AEDT", "AEDA")
      service.AlteraTipoSetor("10#05#02", "AEDT", "AEDA")
      service.AlteraTipoSetor("10#05#03", "AEDT", "AEDA")
      service.AlteraTipoSetor("10#05#04", "AEDT", "AEDA")
      service.AlteraTipoSetor("10#05#05", "AEDT", "AEDA")
      service.AlteraTipoSetor("10#05#06", "AEDT", "AEDA")
      service.AlteraTipoSetor("10#05#07", "AEDT", "AEDA")
      service.AlteraTipoSetor("10#05#08", "AEDT", "AEDA")

    End Sub

    Public Overrides Function Version() As String
      Return "2009.134"
    End Function

    Public ReadOnly Property Bd As BdItem Implements IUpdateBD.Bd
      Get
        Return BdItem.Gallerex
      End Get
    End Property

    Public ReadOnly Property CreatedOn As Date Implements IUpdateBD.CreatedOn
      Get
        Return New Date(2014, 3, 6, 23, 35, 0)
      End Get
    End Property

    Public Sub Run(pkEscola As Integer) Implements IUpdateBD.Run

      MotherRun(pkEscola)

    End Sub

  End Class
End Namespace
