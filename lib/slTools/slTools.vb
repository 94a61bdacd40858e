Imports System.IO

''' <summary>
''' Writes the entry and exit of the calling functions to the trace file Detail.trace in the temp
''' folder.
''' </summary>
Public Class CBaseTrace
    ''' <summary>
    ''' Single shared tracer handed out by GetTracePtr; its methods only go through the shared
    ''' writer, so one instance serves the whole program.
    ''' </summary>
    Private Shared instance As CBaseTrace
    ''' <summary>
    ''' Opened by the first Write and set back to Nothing by Close, so a Write after Close reopens
    ''' the file and appends to it.
    ''' </summary>
    Private Shared writer As StreamWriter
    ''' <summary>
    ''' Guards both instance and writer, so concurrent first calls get one tracer and lines from
    ''' several threads never mix inside one WriteLine.
    ''' </summary>
    Private Shared ReadOnly lockObj As New Object

    ''' <summary>
    ''' Creates the tracer lazily under the lock, then always returns that same object.
    ''' </summary>
    Public Shared Function GetTracePtr() As CBaseTrace
        SyncLock lockObj
            If instance Is Nothing Then instance = New CBaseTrace
            Return instance
        End SyncLock
    End Function

    ''' <summary>
    ''' Opens Detail.trace in the temp folder in append mode, so lines from earlier runs are kept.
    ''' AutoFlush is on, so each line reaches the file at once. Each line is prefixed by the local
    ''' time with milliseconds and a space.
    ''' </summary>
    Private Shared Sub Write(ByVal text As String)
        SyncLock lockObj
            If writer Is Nothing Then
                writer = New StreamWriter(Path.Combine(Path.GetTempPath(), "Detail.trace"), True) With {.AutoFlush = True}
            End If
            writer.WriteLine(Now.ToString("yyyy-MM-dd HH:mm:ss.fff") & " " & text)
        End SyncLock
    End Sub

    Private Shared Function Caller() As String
        ' Frame 0 is Caller and frame 1 is the Trace method that called it, so frame 2 is the
        ' traced method. If a helper is placed between the traced code and TraceFunctionEntry or
        ' TraceFunctionExit, the helper's name is logged instead.
        Dim m As Reflection.MethodBase = New StackTrace().GetFrame(2).GetMethod()
        Return m.DeclaringType.FullName & "." & m.Name
    End Function

    ''' <summary>
    ''' Entry lines start with '&gt;' and exit lines with '&lt;', so a matching pair brackets each
    ''' traced call in the file.
    ''' </summary>
    Public Sub TraceFunctionEntry(ByVal withArgs As Boolean)
        Write("> " & Caller())
    End Sub

    Public Sub TraceFunctionExit()
        Write("< " & Caller())
    End Sub

    ''' <summary>
    ''' Error lines start with '!' and carry the text as given, with no caller name.
    ''' </summary>
    Public Sub TraceError(ByVal text As String)
        Write("! " & text)
    End Sub

    ''' <summary>
    ''' The tracer stays usable after this, since the next Write reopens the file.
    ''' </summary>
    Public Shared Sub Close()
        SyncLock lockObj
            If writer IsNot Nothing Then writer.Close()
            writer = Nothing
        End SyncLock
    End Sub
End Class

Public Class cTools
    ''' <summary>
    ''' Wraps another exception under a message of its own; GlobalExceptionHandler shows that inner
    ''' message on a second line.
    ''' </summary>
    Public Class SyvozaException
        Inherits Exception
        Public Sub New(ByVal message As String, ByVal inner As Exception)
            MyBase.New(message, inner)
        End Sub
    End Class

    ''' <summary>
    ''' Shows an unhandled error to the user and writes it to the trace.
    ''' </summary>
    Public Class GlobalExceptionHandler
        Public Sub OnThreadException(ByVal e As Threading.ThreadExceptionEventArgs)
            Dim text As String = e.Exception.Message
            ' Only one level of InnerException is shown to the user; the trace below gets the full
            ' ToString with every nested exception and stack.
            If e.Exception.InnerException IsNot Nothing Then text &= vbNewLine & e.Exception.InnerException.Message
            CBaseTrace.GetTracePtr().TraceError(e.Exception.ToString())
            SyvozaMessage.Show(text, "Erreur", SyvozaMessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub
    End Class
End Class

''' <summary>
''' Each member has the same numeric value as its MessageBoxButtons counterpart, so Show can cast
''' straight across; a new member needs such a value too.
''' </summary>
Public Enum SyvozaMessageBoxButtons
    OK = MessageBoxButtons.OK
    OKCancel = MessageBoxButtons.OKCancel
    YesNo = MessageBoxButtons.YesNo
End Enum

Public Class SyvozaMessage
    ''' <summary>
    ''' OK button with the Information icon.
    ''' </summary>
    Public Shared Function Show(ByVal text As String, ByVal caption As String) As DialogResult
        Return Show(text, caption, SyvozaMessageBoxButtons.OK, MessageBoxIcon.Information)
    End Function

    ''' <summary>
    ''' Puts the two texts on separate lines, with the Warning icon.
    ''' </summary>
    Public Shared Function Show(ByVal text1 As String, ByVal text2 As String, ByVal caption As String) As DialogResult
        Return Show(text1 & vbNewLine & text2, caption, SyvozaMessageBoxButtons.OK, MessageBoxIcon.Warning)
    End Function

    Public Shared Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As SyvozaMessageBoxButtons, ByVal icon As MessageBoxIcon) As DialogResult
        Return MessageBox.Show(text, caption, CType(buttons, MessageBoxButtons), icon)
    End Function
End Class

''' <summary>
''' A small window telling the user what is running.
''' </summary>
Public Class frmStatus
    Inherits Form
    ''' <summary>
    ''' Fills the whole client area, with the text centred.
    ''' </summary>
    Private ReadOnly lbl As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleCenter}

    Public Sub New()
        FormBorderStyle = FormBorderStyle.FixedToolWindow
        StartPosition = FormStartPosition.CenterScreen
        ShowInTaskbar = False
        TopMost = True
        ClientSize = New Size(320, 60)
        Controls.Add(lbl)
    End Sub

    Public Overloads Sub Show(ByVal text As String)
        Me.Text = text
        lbl.Text = text
        MyBase.Show()
        ' The title and label are both set, and the window is shown without blocking. Refresh then
        ' paints at once, so the text is visible even while the caller keeps the UI thread busy.
        Refresh()
    End Sub
End Class
