' Handles the application's lifecycle events. At startup it picks the interface language from a
' "-l <code>" argument, or else from the user-level SYVOZA_LANG variable, and stores it in
' slBase.defs.gInterfaceLanguage and the UI culture; it then gives the current culture a French
' date format. A second launch only shows a message, and unhandled exceptions are wrapped and
' passed to exceptionHandler. Shutdown disconnects gTxMgr before closing tracing, and every
' handler traces through the one tr object.
Imports Syvoza.slBase


Namespace My
    Partial Friend Class MyApplication
        Dim tr As Syvoza.slTools.CBaseTrace = Syvoza.slTools.CBaseTrace.GetTracePtr()
        Public exceptionHandler As New Syvoza.slTools.cTools.GlobalExceptionHandler

        Private Sub MyApplication_Shutdown(sender As Object, e As EventArgs) Handles Me.Shutdown
            tr.TraceFunctionEntry(False)
            Syvoza.slConnect.defs.gTxMgr.Disconnect()
            ' The exit is traced before Close, so that trace entry is written before tracing is
            ' shut down.
            tr.TraceFunctionExit()
            Syvoza.slTools.CBaseTrace.Close()
        End Sub

        Private Sub MyApplication_Startup(sender As Object, e As ApplicationServices.StartupEventArgs) Handles Me.Startup
            tr.TraceFunctionEntry(False)
            Dim pLng As String = ""
            If My.Application.CommandLineArgs.Contains("-l") Then
                Dim pPos As Integer = My.Application.CommandLineArgs.IndexOf("-l")
                ' A value must follow the flag: for arguments {"-l"} the index is 0 and Count - 1
                ' is 0, so pLng stays empty and the Internal language is used.
                If My.Application.CommandLineArgs.Count - 1 > pPos Then
                    pLng = My.Application.CommandLineArgs.Item(pPos + 1)
                End If
            Else
                ' The variable is read only when "-l" is absent, even if the flag has no value
                ' after it.
                If Environment.GetEnvironmentVariable("SYVOZA_LANG", EnvironmentVariableTarget.User) IsNot Nothing Then
                    pLng = Environment.GetEnvironmentVariable("SYVOZA_LANG", EnvironmentVariableTarget.User)
                End If
            End If
            If pLng <> "" Then
                Select Case pLng
                    Case "fr"
                        slBase.defs.gInterfaceLanguage = InterfaceLanguage.fr
                        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("fr-FR")
                    Case "en"
                        slBase.defs.gInterfaceLanguage = InterfaceLanguage.en
                        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("en")
                    Case "ru"
                        slBase.defs.gInterfaceLanguage = InterfaceLanguage.ru
                        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("ru")
                    Case "it"
                        slBase.defs.gInterfaceLanguage = InterfaceLanguage.it
                        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("it")
                    ' The code "sp" maps to the culture name "es". Only French gets a specific
                    ' culture; the other languages get neutral ones.
                    Case "sp"
                        slBase.defs.gInterfaceLanguage = InterfaceLanguage.sp
                        System.Threading.Thread.CurrentThread.CurrentUICulture = New System.Globalization.CultureInfo("es")
                    ' An unknown code only shows a message. gInterfaceLanguage and the UI culture
                    ' keep their previous values, and startup goes on.
                    Case Else
                        Syvoza.slTools.SyvozaMessage.Show("Ligne de commande incorrecte:", "Langage " & pLng & " non supporté", "Erreur de lancement")
                End Select
            Else
                slBase.defs.gInterfaceLanguage = InterfaceLanguage.Internal
            End If
            ' A CultureInfo made by the constructor is writable, so its DateTimeFormat can be
            ' replaced next. Keeping the same name leaves number and other formats as they were.
            System.Threading.Thread.CurrentThread.CurrentCulture = New System.Globalization.CultureInfo(System.Threading.Thread.CurrentThread.CurrentCulture.Name)
            Dim frCulture As New System.Globalization.CultureInfo("fr-FR")
            System.Threading.Thread.CurrentThread.CurrentCulture.DateTimeFormat = frCulture.DateTimeFormat

            tr.TraceFunctionExit()
        End Sub

        Private Sub MyApplication_StartupNextInstance(sender As Object, e As ApplicationServices.StartupNextInstanceEventArgs) Handles Me.StartupNextInstance
            tr.TraceFunctionEntry(False)
            Syvoza.slTools.SyvozaMessage.Show("Ce programme est déjà lancé!", "Erreur de lancement", Syvoza.slTools.SyvozaMessageBoxButtons.OK, MessageBoxIcon.Information)
            tr.TraceFunctionExit()
        End Sub

        Private Sub MyApplication_UnhandledException(sender As Object, e As ApplicationServices.UnhandledExceptionEventArgs) Handles Me.UnhandledException
            tr.TraceFunctionEntry(False)
            ' The original exception becomes the inner exception of the wrapper.
            Dim ex As New Syvoza.slTools.cTools.SyvozaException("Exception Générale Detail", e.Exception)
            exceptionHandler.OnThreadException(New System.Threading.ThreadExceptionEventArgs(ex))
            tr.TraceFunctionExit()
        End Sub

    End Class
End Namespace
