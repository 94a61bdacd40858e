Public Class frmPassword

    Private enteringPassword As Boolean
    Private password As String

    Public Sub New()
        InitializeComponent()

        ' Falls back to the assembly name without its extension when no title is set.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle.Text = My.Application.Info.Title
        Else
            ApplicationTitle.Text = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        ' Version.Text starts as a format template, and its placeholders 0, 1 and 2 receive the
        ' major, minor and build numbers.
        Version.Text = System.String.Format(Version.Text, My.Application.Info.Version.Major, My.Application.Info.Version.Minor, My.Application.Info.Version.Build)
        Copyright.Text = My.Application.Info.Copyright
        pnlPassword.Visible = False
        lblError.Visible = False

        lblConnecting.Visible = False

        ' Refresh the primary layout of the application
        Me.Refresh()
    End Sub

    Public Overloads Sub Show()
        MyBase.Show()
        ' Refreshing right after showing paints the form before the caller continues.
        Me.Refresh()
    End Sub

    Public Sub Connecting(ByVal isConnecting As Boolean)
        lblConnecting.Visible = isConnecting
        Me.Refresh()

    End Sub

    Public Function EnterPassword() As String
        pnlPassword.Visible = True
        tbPassword.Visible = True
        Cursor.Current = Cursors.Default
        Me.Refresh()
        Me.Focus()
        Me.ActiveControl = tbPassword ' Focus on the password field
        tbPassword.Focus()
        enteringPassword = True
        ' Polls every 10 ms, and DoEvents lets the click and key handlers run; they are the only
        ' code shown that clears the flag.
        While enteringPassword
            System.Threading.Thread.Sleep(10)
            My.Application.DoEvents()
        End While

        Cursor.Current = Cursors.WaitCursor 'Prepare a new waiting cycle
        pnlPassword.Visible = False
        Me.Refresh()
        ' Returns Nothing after a cancel, and otherwise the typed text, which may be empty.
        EnterPassword = password
    End Function

    Public Sub WrongPassword()
        lblError.Visible = True
        Me.Refresh()
    End Sub

    Private Sub ValidatePass()
        password = tbPassword.Text
        enteringPassword = False
    End Sub
    Private Sub CancelPass()
        password = Nothing
        enteringPassword = False
    End Sub

    Private Sub btCancelPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btCancelPass.Click
        CancelPass()
    End Sub

    Private Sub btOKPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btOKPass.Click
        ValidatePass()
    End Sub

    Private Sub SplashScreen_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyClass.KeyPress
        ' Enter confirms and Escape cancels, and Handled marks the key as processed.
        If e.KeyChar = vbCr Then
            ValidatePass()
            e.Handled = True
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            CancelPass()
            e.Handled = True
        End If
    End Sub

    Public Sub SetLabel(ByVal lbl As String)
        ' The label ends up visible with the new text whatever Connecting last set.
        lblConnecting.Visible = False
        lblConnecting.Text = lbl
        lblConnecting.Visible = True
        Me.Refresh()
    End Sub
End Class
