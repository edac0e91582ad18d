' Builds SQL text for identity-insert switches and column type changes, and controls a
' database-level DROP_TABLE trigger that blocks table drops. It also maps the names the update
' steps use to Core.Shared.BdItem values. Call setTableAllowed(True) before any step that drops a
' table and setTableAllowed(False) afterwards, because only the True branch creates the trigger.
Imports System.Data.SqlClient
Imports InovarMais
Imports InovarMais.Core
Imports InovarMais.Core.Extensions

Namespace LorroTix
Friend Class BDs
    ''' <summary>
    ''' Looked up in sys.triggers and put in brackets in the CREATE, DISABLE and ENABLE statements,
    ''' so all three refer to the same trigger.
    ''' </summary>
    Private Shared _TrigName As String = "Trig_PDT"
    ''' <summary>The Ident database, under the names its update steps use.</summary>
    Public Const Ident As Core.Shared.BdItem = Core.Shared.BdItem.Ident
    Public Const BdProprio As Core.Shared.BdItem = Core.Shared.BdItem.Ident
    ''' <summary>The EnsinoBasico database, under the names its update steps use.</summary>
    Public Const BDEscolaID As Core.Shared.BdItem = Core.Shared.BdItem.EnsinoBasico
    Public Const BD_CoreSISO As Core.Shared.BdItem = Core.Shared.BdItem.EnsinoBasico
    ''' <summary>The MISI database, under the name Misi_2026014 uses.</summary>
    Public Const Bd As Core.Shared.BdItem = Core.Shared.BdItem.MISI
    ''' <summary>
    ''' Each member keeps its SQL type text in a Description attribute, and the DataType overload of
    ''' BuildAlterColumn puts size.GetDescription into the statement.
    ''' </summary>
    Enum DataType
        <System.ComponentModel.Description("INT")> _
        INT
        <System.ComponentModel.Description("FLOAT")> _
        FLOAT
        <System.ComponentModel.Description("BIT")> _
        BIT
        <System.ComponentModel.Description("IMAGE")> _
        IMAGE
        <System.ComponentModel.Description("TEXT")> _
        TEXT
        <System.ComponentModel.Description("VARCHAR(10)")> _
        VARCHAR_10
        <System.ComponentModel.Description("VARCHAR(50)")> _
        VARCHAR_50
        <System.ComponentModel.Description("VARCHAR(100)")> _
        VARCHAR_100
        <System.ComponentModel.Description("VARCHAR(255)")> _
        VARCHAR_255
        <System.ComponentModel.Description("VARCHAR(500)")> _
        VARCHAR_500
        <System.ComponentModel.Description("VARCHAR(1000)")> _
        VARCHAR_1000
        <System.ComponentModel.Description("VARCHAR(2000)")> _
        VARCHAR_2000
        <System.ComponentModel.Description("VARCHAR(4000)")> _
        VARCHAR_4000
        <System.ComponentModel.Description("VARCHAR(8000)")> _
        VARCHAR_8000
        <System.ComponentModel.Description("VARCHAR(MAX)")> _
        VARCHAR_MAX
        <System.ComponentModel.Description("DATETIME")> _
        DATETIME
    End Enum

    ''' <summary>Named values that step 2012.279 passes to the curriculum helpers, where other steps pass 1, 1 and 0.</summary>
    Enum tipoDisciplina
        Tecnologica = 1
    End Enum
    Enum codTipoOpcao
        Nacional = 1
    End Enum
    Enum gerarOpcaoDisciplinar
        Falso = 0
    End Enum

    ''' <summary>
    ''' For example ("T", True) gives "SET IDENTITY_INSERT T ON". The table name goes in without
    ''' quoting, so a name that needs brackets must already have them.
    ''' </summary>
    Public Shared Function BuildIdentityInsert(table As String, state As Boolean) As String
        Return "SET IDENTITY_INSERT {0} {1}".FormatWith(table, If(state, "ON", "OFF"))
    End Function

    Public Shared Function BuildAlterColumn(table As String, column As String, size As DataType) As String
        Return BuildAlterColumn(table, column, size.GetDescription)
    End Function
    ''' <summary>
    ''' The size is free text here, for example "INT NOT NULL"; the DataType overload limits it to
    ''' the enum's type names.
    ''' </summary>
    Public Shared Function BuildAlterColumn(table As String, column As String, size As String) As String
        Return "ALTER TABLE {0} ALTER COLUMN {1} {2}".FormatWith(table, column, size)
    End Function

    ''' <summary>
    ''' True allows drops by disabling the trigger, creating it first when sys.triggers has no row
    ''' with its name. False turns the block back on without any existence check, so it depends on
    ''' an earlier True call on the same database.
    ''' </summary>
    Public Shared Sub setTableAllowed(state As Boolean, BD As Core.Shared.BdItem)
        If state Then
            '-> Verificar se existe o trigger
            Dim query As String = "SELECT OBJECT_ID FROM sys.triggers WHERE name = '" & _TrigName & "'"
            '-> Se não existe, criar as trigger

            Dim rs As DataTable = SQL.Q(BD, query, SQL.EmptyParam)
            If rs.Rows.Count = 0 Then
                ' This trigger is scoped to the database and fires on DROP_TABLE. It raises
                ' severity 16 and rolls back, so while it is enabled every DROP TABLE in the
                ' database fails.
                query = "create trigger [" & _TrigName & "] on database " & vbNewLine
                query &= "for drop_table " & vbNewLine
                query &= "as " & vbNewLine
                query &= vbTab & "RAISERROR ('Dropping of tables has been disabled on this server.', 16, 1); " & vbNewLine
                query &= vbTab & "rollback;"
                SQL.X_NoTrans(BD, query, 600, New SqlParameter() {SQL.EmptyParam})
            End If

            '-> Desabilitar as trigger
            query = "disable trigger [" & _TrigName & "] on database "
            ' This runs even right after creation, because a new trigger starts enabled and would
            ' block the drops that follow.
            SQL.X_NoTrans(BD, query, 600, New SqlParameter() {SQL.EmptyParam})
        Else
            '-> Habilitar as trigger
            Dim query As String = "enable trigger [" & _TrigName & "] on database "
            SQL.X_NoTrans(BD, query, 600, New SqlParameter() {SQL.EmptyParam})
        End If
    End Sub

End Class
End Namespace
