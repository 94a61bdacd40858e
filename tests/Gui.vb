Imports System.Reflection

''' <summary>
''' Drives the program's windows the way a user would: each step waits, on a timer of the UI thread,
''' until its condition holds, then acts. Modal windows and the password loop pump the timer too.
''' </summary>
Public Module Gui
    Private ReadOnly conditions As New List(Of Func(Of Boolean))
    Private ReadOnly actions As New List(Of Action)
    Private timer As Timer
    Private failure As Exception
    ''' <summary>Caption and text of each message box seen, "caption|text".</summary>
    Public ReadOnly Messages As New List(Of String)

    Public Sub [Step](ByVal condition As Func(Of Boolean), ByVal action As Action)
        conditions.Add(condition)
        actions.Add(action)
        If timer Is Nothing Then NewTimer()
    End Sub

    Private Sub NewTimer()
        timer = New Timer With {.Interval = 50}
        AddHandler timer.Tick, AddressOf timer_Tick
        timer.Start()
    End Sub

    ''' <summary>
    ''' A timer does not tick again while its own handler runs, so a fresh one takes over the next steps
    ''' before an action that may open a modal window.
    ''' </summary>
    Private Sub timer_Tick(ByVal sender As Object, ByVal e As EventArgs)
        If conditions.Count = 0 OrElse Not conditions(0)() Then Return
        Dim act As Action = actions(0)
        conditions.RemoveAt(0)
        actions.RemoveAt(0)
        timer.Dispose()
        timer = Nothing
        If conditions.Count > 0 Then NewTimer()
        Try
            act()
        Catch ex As Exception
            ' A failed step closes the windows, so the test returns and reports it.
            failure = ex
            conditions.Clear()
            actions.Clear()
            For Each f As Form In Application.OpenForms.OfType(Of Form)().ToList()
                f.Close()
            Next
        End Try
    End Sub

    ''' <summary>The first open, visible form of that type, or Nothing.</summary>
    Public Function Find(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>The visible form whose class has that name (MessageBoxForm for a message box), or Nothing.</summary>
    Public Function OpenForm(ByVal className As String) As Form
        Return Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = className)
    End Function

    ''' <summary>Waits for the next message box, records it and closes it.</summary>
    Public Sub CloseMessageBox()
        [Step](Function() OpenForm("MessageBoxForm") IsNot Nothing,
               Sub()
                   Dim box As Form = OpenForm("MessageBoxForm")
                   Messages.Add(box.Text & "|" & CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                   box.Close()
               End Sub)
    End Sub

    ''' <summary>The first control of that type under parent.</summary>
    Public Function FindControl(Of T As Control)(ByVal parent As Control) As T
        For Each c As Control In parent.Controls
            Dim found As T = If(TypeOf c Is T, CType(c, T), FindControl(Of T)(c))
            If found IsNot Nothing Then Return found
        Next
        Return Nothing
    End Function

    ''' <summary>What the main window sets up at the login: the database, the user's access, the stores.</summary>
    Public Sub Login(ByVal access As Syvoza.slBase.UserAccess)
        Syvoza.slConnect.defs.gDBConfigMgr.cxString = Global.Syvoza.Detail.My.MySettings.Default.DetailConnectionString
        Syvoza.slConnect.defs.gTxMgr.Connect()
        Syvoza.slBase.defs.gUserAccess = access
        Syvoza.slCommun.defs.gMagSelector = New Syvoza.slCommun.cMagSelector()
    End Sub

    ''' <summary>Pumps messages until the steps are done or the time is out.</summary>
    Public Sub WaitSteps(Optional ByVal seconds As Integer = 30)
        Dim limit As Date = Now.AddSeconds(seconds)
        While conditions.Count > 0 AndAlso Now < limit
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Dim left As Integer = conditions.Count
        conditions.Clear()
        actions.Clear()
        If timer IsNot Nothing Then timer.Dispose()
        timer = Nothing
        Dim stepFailure As Exception = failure
        failure = Nothing
        If stepFailure IsNot Nothing Then Throw New Exception("step failed", stepFailure)
        If left > 0 Then Throw New TimeoutException(left & " step(s) not reached")
    End Sub
End Module
