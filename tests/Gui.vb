Imports System.Reflection

''' <summary>
''' Drives the program's windows the way a user would: each step waits, on a timer of the UI thread,
''' until its condition holds, then acts. Modal windows and the password loop pump the timer too.
''' </summary>
Public Module Gui
    Private ReadOnly conditions As New List(Of Func(Of Boolean))
    Private ReadOnly actions As New List(Of Action)
    Private timer As Timer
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
        act()
    End Sub

    ''' <summary>The first open, visible form of that type, or Nothing.</summary>
    Public Function Find(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>The message box on screen, or Nothing.</summary>
    Public Function MessageBox() As Form
        Return Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType().Name = "MessageBoxForm")
    End Function

    ''' <summary>Waits for the next message box, records it and closes it.</summary>
    Public Sub CloseMessageBox()
        [Step](Function() MessageBox() IsNot Nothing,
               Sub()
                   Dim box As Form = MessageBox()
                   Messages.Add(box.Text & "|" & CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
                   box.Close()
               End Sub)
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
        If left > 0 Then Throw New TimeoutException(left & " step(s) not reached")
    End Sub
End Module
