' Adds shared Insert and Update helpers, usable with an Object Data Source, and shared accessors
' that return each column's schema definition by position. Both helpers copy their arguments onto
' a fresh record and call Save with the current user's name. That name comes from the web request
' when an HTTP context exists, and from the thread principal otherwise.
Imports SubSonic

Namespace LorroTix.DALPESSOAL

Partial Public Class PessoalTempoServicoFaltasDiscriminacao
    Inherits ActiveRecord(Of PessoalTempoServicoFaltasDiscriminacao)

    ''' <summary>
    ''' Inserts a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Insert(ByVal varFk_PessoalTempoServico As Integer, ByVal varFk_PessoalTempoServicoFaltas As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' A record made with the parameterless constructor is marked new, so Save inserts it. The
        ' primary key is left unset because the schema marks it AutoIncrement.
        Dim item As New PessoalTempoServicoFaltasDiscriminacao()

        item.Fk_PessoalTempoServico = varFk_PessoalTempoServico
        item.Fk_PessoalTempoServicoFaltas = varFk_PessoalTempoServicoFaltas
        item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' HttpContext.Current is Nothing outside an ASP.NET request, for example in a service or a
        ' test run, so the user name comes from the thread's principal instead.
        If (System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub

    ''' <summary>
    ''' Updates a record, can be used with the Object Data Source
    ''' </summary>
    Public Shared Sub Update(ByVal varPk_PessoalTempoServicoFaltasDiscriminacao As Integer, ByVal varFk_PessoalTempoServico As Integer, ByVal varFk_PessoalTempoServicoFaltas As Integer, ByVal varFk_FaltaFuncionario As Integer, ByVal varCreatedOn As DateTime, ByVal varCreatedBy As String, ByVal varModifiedOn As DateTime, ByVal varModifiedBy As String)
        ' The record is built from the arguments rather than loaded from the database, so every
        ' column value comes from the caller; pass the stored CreatedOn and CreatedBy to keep
        ' them.
        Dim item As New PessoalTempoServicoFaltasDiscriminacao()

        item.Pk_PessoalTempoServicoFaltasDiscriminacao = varPk_PessoalTempoServicoFaltasDiscriminacao
        item.Fk_PessoalTempoServico = varFk_PessoalTempoServico
        item.Fk_PessoalTempoServicoFaltas = varFk_PessoalTempoServicoFaltas
        item.Fk_FaltaFuncionario = varFk_FaltaFuncionario
        item.CreatedOn = varCreatedOn
        item.CreatedBy = varCreatedBy
        item.ModifiedOn = varModifiedOn
        item.ModifiedBy = varModifiedBy

        ' Clearing IsNew makes Save issue an update keyed on the primary key set above instead of
        ' an insert.
        item.IsNew = False

        If (System.Web.HttpContext.Current Is Nothing) Then
            item.Save(System.Threading.Thread.CurrentPrincipal.Identity.Name)
        Else
            item.Save(System.Web.HttpContext.Current.User.Identity.Name)
        End If
    End Sub
#Region "Columns"
    Public Shared ReadOnly Property Pk_PessoalTempoServicoFaltasDiscriminacaoColumn() As TableSchema.TableColumn
        Get
            ' Each index matches the order of the Columns.Add calls in GetTableSchema: 0 is the
            ' primary key and 7 is ModifiedBy. Reordering those calls shifts every property in
            ' this region.
            Return Schema.Columns(0)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_PessoalTempoServicoColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(1)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_PessoalTempoServicoFaltasColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(2)
        End Get
    End Property
    Public Shared ReadOnly Property Fk_FaltaFuncionarioColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(3)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(4)
        End Get
    End Property
    Public Shared ReadOnly Property CreatedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(5)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedOnColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(6)
        End Get
    End Property
    Public Shared ReadOnly Property ModifiedByColumn() As TableSchema.TableColumn
        Get
            Return Schema.Columns(7)
        End Get
    End Property
#End Region

End Class

End Namespace
