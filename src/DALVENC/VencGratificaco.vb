' Exposes the VencGratificacos table to data-bound components: DataObjectMethod attributes mark
' the controller's fetch, delete and update methods for select, delete and update. Fetches run a
' Query and load the rows into a VencGratificacoCollection. The collection's Filter then trims
' already-loaded items in memory against its stored Where conditions.
Option Strict Off
Option Explicit On

Imports System
Imports System.Collections.Generic
Imports System.ComponentModel
Imports SubSonic
Imports SubSonic.Utilities

Namespace LorroTix.DALVENC
	''' <summary>
    ''' Controller class for VencGratificacos
    ''' </summary>
    <System.ComponentModel.DataObject()> _
    Partial Public Class VencGratificacoController
        ' Preload our schema..
        Dim thisSchema As TableSchema.Table = VencGratificaco.Schema
		''' <summary>
		''' Runs an unfiltered query over the schema preloaded into thisSchema and returns every
		''' row.
		''' </summary>
		<DataObjectMethod(DataObjectMethodType.[Select], True)> _
        Public Function FetchAll() As VencGratificacoCollection
            Dim coll As New VencGratificacoCollection()
            Dim qry As New Query(thisSchema)
            coll.LoadAndCloseReader(qry.ExecuteReader())
            Return coll
        End Function
		
		<DataObjectMethod(DataObjectMethodType.[Select], False)> _
        Public Function FetchByID(ByVal id As Integer) As VencGratificacoCollection
            ' Filters on the "ID" column; the result is a collection, empty when no row matches.
            Dim coll As VencGratificacoCollection = New VencGratificacoCollection().Where("ID", id).Load()
            Return coll
        End Function
		
		<DataObjectMethod(DataObjectMethodType.[Select], False)> _
        Public Function FetchByQuery(ByVal qry As Query) As VencGratificacoCollection
            Dim coll As New VencGratificacoCollection()
            coll.LoadAndCloseReader(qry.ExecuteReader())
            Return coll
        End Function
        
        <DataObjectMethod(DataObjectMethodType.Delete, True)> _
        Public Function Delete(ByVal ID As Integer) As Boolean
            ' Returns True only when exactly one row was deleted; zero rows gives False.
            Return (VencGratificaco.Delete(ID) = 1)
        End Function
        
        
        
        <DataObjectMethod(DataObjectMethodType.Update, True)> _
        Public Function Update(ByVal varId As Integer, varIDVencimento As Int32, varIDFuncionario As Int32, varAno As Int32, varMes As Int32, varTpGratif As String, varValor As Double, varValorR As Double, varPonto As String, varCodCargoComissao As Int32) As VencGratificaco
            Dim item As New VencGratificaco()
		
            item.Id = varId
		
            item.IDVencimento = varIDVencimento
		
            item.IDFuncionario = varIDFuncionario
		
            item.Ano = varAno
		
            item.Mes = varMes
		
            item.TpGratif = varTpGratif
		
            item.Valor = varValor
		
            item.ValorR = varValorR
		
            item.Ponto = varPonto
		
            item.CodCargoComissao = varCodCargoComissao
		
        ' Without this the Save would insert a new row instead of updating the one with varId.
        item.IsNew = False
        
        If System.Web.HttpContext.Current Is Nothing Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
        ' Returns the saved object, built from the arguments rather than reloaded.
        Return item
        End Function
		
    End Class
End Namespace

Namespace LorroTix.DALVENC
    ''' <summary>
    ''' Strongly-typed collection for the VencGratificaco class.
    ''' </summary>
    <Serializable()> _
    Public Class VencGratificacoCollection
        Inherits ActiveList(Of VencGratificaco, VencGratificacoCollection)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Walks the list from the end so removing an item does not skip the next one. For each
        ''' stored Where, it finds the item's public property by column name, ignoring case. Only
        ''' Equals comparisons are acted on: an item whose value differs is removed, and its
        ''' remaining conditions are skipped.
        ''' </summary>
        Public Function Filter() As VencGratificacoCollection
            For i As Integer = Me.Count - 1 To 0 Step -1
                Dim item As VencGratificaco = Me(i)
                For Each whereItem As SubSonic.Where In Me.wheres
                    Dim compare As Boolean = False
                    Dim pi As System.Reflection.PropertyInfo = item.[GetType]().GetProperty(whereItem.ColumnName, System.Reflection.BindingFlags.Public Or System.Reflection.BindingFlags.Instance Or System.Reflection.BindingFlags.IgnoreCase)
                    If pi.CanRead Then
                        Dim value As Object = pi.GetValue(item,Nothing)
                        Select Case whereItem.Comparison
                            Case SubSonic.Comparison.Equals
                                If Not Object.Equals(value, whereItem.ParameterValue) Then
                                    compare = True
                                End If
                                Exit Select
                        End Select
                    End If
                    If compare Then
                        Me.Remove(item)
                        Exit For
                    End If
                Next
            Next
            Return Me
        End Function
    End Class
End Namespace
