Imports Syvoza.Detail

''' <summary>
''' The start of the program as Mono runs it (My.Application with its command line), the login on the
''' splash, the main window's menu and About box, and the shutdown.
''' </summary>
Public Class StartTests
    ''' <summary>
    ''' Find returns Nothing once the splash is closed or hidden, which later conditions rely on.
    ''' </summary>
    Private Shared Function Splash() As frmPassword
        Return Find(Of frmPassword)()
    End Function

    ''' <summary>
    ''' This is True only when the password panel shows, so the first step waits until the splash
    ''' reaches the login stage.
    ''' </summary>
    Private Shared Function AskingPassword() As Boolean
        Return Splash() IsNot Nothing AndAlso Splash().pnlPassword.Visible
    End Function

    Private Shared Sub TypePassword(ByVal password As String)
        Splash().tbPassword.Text = password
        Splash().btOKPass.PerformClick()
    End Sub

    ''' <summary>
    ''' Menu and item are zero-based indexes into the main window's menu bar. The lookup throws if
    ''' the main window is not open.
    ''' </summary>
    Private Shared Function MenuItem(ByVal menu As Integer, ByVal item As Integer) As ToolStripItem
        Return CType(Find(Of frmDetail)().MainMenuStrip.Items(menu), ToolStripMenuItem).DropDownItems(item)
    End Function

    ''' <summary>The input box of the Visual Basic runtime (a plain Form) on screen, or Nothing.</summary>
    Private Shared Function InputForm() As Form
        ' The type must be exactly Form, so the program's own derived forms and the message box
        ' never match.
        Return Application.OpenForms.OfType(Of Form)().FirstOrDefault(Function(f) f.Visible AndAlso f.GetType() Is GetType(Form))
    End Function

    Private Shared Function TraceLines() As String()
        ' Fixed trace file in the temp folder, written by the program while it runs.
        Return IO.File.ReadAllLines(IO.Path.Combine(IO.Path.GetTempPath(), "Detail.trace"))
    End Function

    <Fact>
    Public Sub StartRefusesAWrongPasswordLogsInOpensTheScreensAndShutsDownCleanly()
        Messages.Clear()
        Dim title As String = Nothing
        ' The steps run in queue order, and each condition waits for the window opened by the step
        ' before it. A wrong password must show lblError before the right one is typed, and each
        ' screen is closed before the next menu item is clicked.
        [Step](AddressOf AskingPassword, Sub() TypePassword("faux"))
        [Step](Function() Splash().lblError.Visible, Sub() TypePassword("referent"))
        [Step](Function() Splash() Is Nothing AndAlso Find(Of frmDetail)() IsNot Nothing, Sub() MenuItem(0, 0).PerformClick())
        [Step](Function() Find(Of frmCaisseValidStats)() IsNot Nothing,
               Sub()
                   Find(Of frmCaisseValidStats)().Close()
                   MenuItem(0, 1).PerformClick()
               End Sub)
        [Step](Function() Find(Of frmVentesAnnulees)() IsNot Nothing,
               Sub()
                   Find(Of frmVentesAnnulees)().Close()
                   MenuItem(1, 0).PerformClick()
               End Sub)
        ' Menu item (1, 0) asks for an inventory log number through the runtime input box. Typing
        ' 1 opens log 1.
        [Step](Function() InputForm() IsNot Nothing,
               Sub()
                   FindControl(Of TextBox)(InputForm()).Text = "1"
                   InputForm().Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
               End Sub)
        [Step](Function() Find(Of frmInventDetail)() IsNot Nothing,
               Sub()
                   Find(Of frmInventDetail)().Close()
                   ' Menu item (2, 0) opens the About box, which the queued CloseMessageBox
                   ' records and closes.
                   MenuItem(2, 0).PerformClick()
               End Sub)
        CloseMessageBox()
        ' With a condition that is always True, this step runs on the first tick after the About
        ' box is closed.
        [Step](Function() True,
               Sub()
                   title = Find(Of frmDetail)().Text
                   Find(Of frmDetail)().Close()
               End Sub)
        ' Run blocks until the main window closes, and the queued steps drive everything in
        ' between.
        Global.Syvoza.Detail.My.MyProject.Application.Run({"-l", "en"})
        WaitSteps()

        Check.AreEqual(Syvoza.slBase.InterfaceLanguage.en, Syvoza.slBase.defs.gInterfaceLanguage, "language")
        Check.AreEqual("en", Threading.Thread.CurrentThread.CurrentUICulture.Name, "UI culture")
        Check.AreEqual(Syvoza.slBase.UserAccess.A_REFERENT, Syvoza.slBase.defs.gUserAccess, "access")
        Check.AreEqual("Detail 4.2.17", title, "title bar")
        Check.AreEqual("A propos de Detail|Detail" & vbNewLine & "Version 4.2.17.0" & vbNewLine & "Syvoza" & vbNewLine &
                       "Copyright © Syvoza 2026" & vbNewLine & "Gestion du détail des magasins", Messages.Single(), "About")
        Dim trace As String() = TraceLines()
        ' Substring(24) drops a fixed-width prefix from each trace line. The last two lines show
        ' Disconnect ending before the shutdown handler does.
        Check.AreEqual("< Syvoza.Detail.My.MyApplication.MyApplication_Shutdown", trace.Last().Substring(24), "last trace line")
        Check.AreEqual("< Syvoza.slConnect.cTxMgr.Disconnect", trace(trace.Length - 2).Substring(24), "disconnected before the trace closed")
    End Sub

    <Fact>
    Public Sub UnknownLanguageIsReportedAndCancelEndsTheProgram()
        Messages.Clear()
        ' The language error appears before the password panel, so its close step is queued first.
        CloseMessageBox()
        [Step](AddressOf AskingPassword, Sub() Splash().btCancelPass.PerformClick())
        Global.Syvoza.Detail.My.MyProject.Application.Run({"-l", "xx"})
        WaitSteps()
        Check.AreEqual("Erreur de lancement|Ligne de commande incorrecte:" & vbNewLine & "Langage xx non supporté", Messages.Single(), "message")
        Check.IsTrue(Find(Of frmDetail)() Is Nothing, "the main window is closed")
    End Sub

    <Fact>
    Public Sub SpanishSetsTheSpanishCulture()
        [Step](AddressOf AskingPassword, Sub() Splash().btCancelPass.PerformClick())
        ' Code "sp" is expected to give the "es" UI culture.
        Global.Syvoza.Detail.My.MyProject.Application.Run({"-l", "sp"})
        WaitSteps()
        Check.AreEqual(Syvoza.slBase.InterfaceLanguage.sp, Syvoza.slBase.defs.gInterfaceLanguage, "language")
        Check.AreEqual("es", Threading.Thread.CurrentThread.CurrentUICulture.Name, "UI culture")
    End Sub
End Class
