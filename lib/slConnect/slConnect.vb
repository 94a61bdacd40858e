Imports System.Data.SqlClient

''' <summary>
''' Database configuration: the connection string the program is configured with.
''' </summary>
Public Class cDBConfigMgr
    ''' <summary>
    ''' Connect reads it each time it opens a connection, so a change applies from the next Connect.
    ''' </summary>
    Public Property cxString As String
End Class

''' <summary>
''' Holds the one connection shared by the procedures that cProcExec runs.
''' </summary>
Public Class cTxMgr
    Private cx As SqlConnection

    Public ReadOnly Property Connection As SqlConnection
        Get
            ' The connection opens on first use and is rebuilt through Connect whenever it is not
            ' open.
            If cx Is Nothing OrElse cx.State <> ConnectionState.Open Then Connect()
            Return cx
        End Get
    End Property

    Public Sub Connect()
        ' The previous connection is closed before it is replaced.
        Disconnect()
        cx = New SqlConnection(defs.gDBConfigMgr.cxString)
        cx.Open()
    End Sub

    Public Sub Disconnect()
        Dim tr As Syvoza.slTools.CBaseTrace = Syvoza.slTools.CBaseTrace.GetTracePtr()
        tr.TraceFunctionEntry(False)
        If cx IsNot Nothing Then cx.Close()
        cx = Nothing
        tr.TraceFunctionExit()
    End Sub
End Class

Public Module defs
    Public gDBConfigMgr As New cDBConfigMgr
    Public gTxMgr As New cTxMgr
End Module

''' <summary>
''' Runs a stored procedure on the shared connection of gTxMgr.
''' </summary>
Public Class cProcExec
    Implements IDisposable
    Private ReadOnly cmd As SqlCommand

    Public Sub New(ByVal procName As String)
        ' Reading Connection here may open or reopen the shared connection; the command keeps the
        ' connection it got.
        cmd = New SqlCommand(procName, defs.gTxMgr.Connection) With {.CommandType = CommandType.StoredProcedure}
    End Sub

    Public Sub AddParam(ByVal name As String, ByVal value As Object, Optional ByVal direction As ParameterDirection = ParameterDirection.Input)
        ' "@" is prepended to the name, and Nothing is sent as DBNull, i.e. SQL NULL. The
        ' direction is set on the added parameter, as for RETURN_VALUE with
        ' ParameterDirection.ReturnValue.
        cmd.Parameters.AddWithValue("@" & name, If(value, DBNull.Value)).Direction = direction
    End Sub

    Public Function Exec() As Integer
        Return cmd.ExecuteNonQuery()
    End Function

    Public Function ExecReader() As SqlDataReader
        Return cmd.ExecuteReader()
    End Function

    ''' <summary>
    ''' Output and return values are read here after Exec.
    ''' </summary>
    Public Function ParamValue(ByVal name As String) As Object
        Return cmd.Parameters("@" & name).Value
    End Function

    Public Function BoolParamValue(ByVal name As String) As Boolean
        Return CBool(ParamValue(name))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Only the command is disposed; the shared connection stays open for the next cProcExec.
        cmd.Dispose()
    End Sub
End Class
