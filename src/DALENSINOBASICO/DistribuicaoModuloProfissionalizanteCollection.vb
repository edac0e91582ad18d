' Provides a typed list of DistribuicaoModuloProfissionalizante records built on SubSonic's
' ActiveList. Filter applies the list's accumulated where conditions in memory rather than in SQL.
' It removes non-matching items from this same instance and returns it.
Imports System
Imports SubSonic
Imports SubSonic.Schema
Imports SubSonic.DataService
Imports SubSonic.SqlGeneration.Schema
Imports System.Collections.Generic
Imports System.Data
Imports System.Xml.Serialization

Namespace LorroTix.DALENSINOBASICO

''' <summary>
''' Strongly-typed collection for the DistribuicaoModuloProfissionalizante class.
''' </summary>
<Serializable()> _
Public Class DistribuicaoModuloProfissionalizanteCollection
    Inherits ActiveList(Of DistribuicaoModuloProfissionalizante, DistribuicaoModuloProfissionalizanteCollection)

#Region ".ctors"
    Public Sub New()
        MyBase.New()
    End Sub
#End Region

#Region "Filtering"
    'this lets you run a "where"
    Public Function Filter() As DistribuicaoModuloProfissionalizanteCollection

        Dim coll As DistribuicaoModuloProfissionalizanteCollection = Me
        Dim tmp As DistribuicaoModuloProfissionalizante

        ' Walks from the last index down, so removing the current item never shifts an item that
        ' has yet to be visited.
        For i As Integer = coll.Count - 1 To 0 Step -1

            tmp = coll(i)
            For Each Where As Where In wheres

                Dim excludeRow As Boolean = False
                ' Each condition's ColumnName is resolved as a property name on the item's class
                ' through reflection.
                Dim prop As Reflection.PropertyInfo = tmp.GetType().GetProperty(Where.ColumnName)
                If prop.CanRead Then

                    Dim val As Object = prop.GetValue(tmp, Nothing)
                    ' Only Equals comparisons can exclude an item; any other comparison leaves it
                    ' in place.
                    Select Case Where.Comparison

                        Case Comparison.Equals
                            If Not Object.Equals(val, Where.ParameterValue) Then
                                excludeRow = True
                            End If

                    End Select

                End If

                If excludeRow Then
                    coll.Remove(tmp)
                    ' One failed condition is enough to drop the item, so the remaining conditions
                    ' for it are skipped.
                    Exit For
                End If
            Next
        Next

        Return coll
    End Function
#End Region

End Class


End Namespace
