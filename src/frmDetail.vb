Imports Syvoza.slConnect

''' <summary>
''' Main window: logs the user in on the splash, then opens the screens from its menu.
''' </summary>
Public Class frmDetail
    Inherits Form

    ''' <summary>
    ''' Assembly metadata read by both the window caption and the about box.
    ''' </summary>
    Private ReadOnly info As New AssemblyInfo

    Public Sub New()
        Text = info.Title & " " & info.ShortVersion
        ClientSize = New Size(640, 400)
        Dim menu As New MenuStrip
        Dim caisses As New ToolStripMenuItem("&Caisses")
        ' Each click builds a new form instance and shows it modelessly through OpenForm, so
        ' repeated clicks open separate windows.
        caisses.DropDownItems.Add(My.Resources.TitleValidationDesStatistiques, My.Resources.CaisseMulti_16, Sub() OpenForm(New frmCaisseValidStats))
        caisses.DropDownItems.Add("Ventes annulées", My.Resources.Caisse_Annul_16, Sub() OpenForm(New frmVentesAnnulees))
        Dim stock As New ToolStripMenuItem("&Stock")
        stock.DropDownItems.Add("Détail d'un inventaire...", My.Resources.Invent_Prepare_16, Sub() OpenInventDetail())
        Dim help As New ToolStripMenuItem("&?")
        help.DropDownItems.Add("A propos de " & info.Title, Nothing, Sub() ShowAbout())
        menu.Items.AddRange({caisses, stock, help})
        Controls.Add(menu)
        MainMenuStrip = menu
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As EventArgs)
        MyBase.OnLoad(e)
        ' A failed login closes the main window right after it loads, so gMagSelector below is
        ' only created once both the connection and the password check have succeeded.
        If Not Login() Then
            Close()
            Return
        End If
        slCommun.defs.gMagSelector = New slCommun.cMagSelector()
    End Sub

    ''' <summary>
    ''' Connects to the database while the splash shows, then asks the password until it is right.
    ''' False when the connection fails or the user cancels.
    ''' </summary>
    Private Function Login() As Boolean
        ' The Using block disposes the splash on every exit, including the Return statements
        ' inside the password loop.
        Using splash As New frmPassword
            splash.Show()
            splash.Connecting(True)
            Try
                ' The connection string must be set before Connect. Any exception from either step
                ' hides the splash, reports the message and returns False.
                slConnect.defs.gDBConfigMgr.cxString = My.Settings.DetailConnectionString
                slConnect.defs.gTxMgr.Connect()
            Catch ex As Exception
                splash.Hide()
                slTools.SyvozaMessage.Show(ex.Message, "Erreur de connexion", slTools.SyvozaMessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
            splash.Connecting(False)
            ' Loops until a password grants access. EnterPassword returning Nothing means the user
            ' cancelled, which ends the login with False.
            Do
                Dim password As String = splash.EnterPassword()
                If password Is Nothing Then Return False
                Using cmd As New cProcExec("CheckPassword")
                    cmd.AddParam("password", password)
                    cmd.AddParam("access", 0, ParameterDirection.Output)
                    cmd.Exec()
                    ' A null access output means the procedure rejected the password. Otherwise
                    ' the value is cast to UserAccess and becomes the global access level.
                    If Not IsDBNull(cmd.ParamValue("access")) Then
                        slBase.defs.gUserAccess = CType(cmd.ParamValue("access"), slBase.UserAccess)
                        Return True
                    End If
                End Using
                splash.WrongPassword()
            Loop
        End Using
    End Function

    Private Sub OpenForm(ByVal frm As Form)
        frm.Show()
    End Sub

    Private Sub OpenInventDetail()
        Dim idLog As Integer
        ' Text that is not an integer, including an empty reply, fails TryParse and opens nothing.
        If Integer.TryParse(InputBox("Numéro du journal d'inventaire:", "Détail d'un inventaire"), idLog) Then
            Using frm As New frmInventDetail
                ' The form is modal and receives the log number. Using disposes it once the dialog
                ' closes.
                frm.ShowDialog(idLog)
            End Using
        End If
    End Sub

    Private Sub ShowAbout()
        slTools.SyvozaMessage.Show(String.Join(vbNewLine, info.Title, "Version " & info.Version, info.Company, info.Copyright, info.Description), "A propos de " & info.Title)
    End Sub
End Class
