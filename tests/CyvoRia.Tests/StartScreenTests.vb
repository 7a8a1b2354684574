Imports System.IO
Imports System.Net
Imports CyvoRia
Imports Microsoft.Win32
Imports Tamil
Imports Xunit

''' <summary>
''' The start screen as the program starts it (its default instance, shown). Typed text comes back
''' from the user32 stand-in through the file WIN32_FOREGROUND_TEXT names; user encodings are read
''' from a MyEncoding.ini under a temporary XDG_CONFIG_HOME. Settings start as on a first run, but
''' with no update check at start-up.
''' </summary>
Public Class StartScreenTests

    Private Shared ReadOnly Temp As String = Path.Combine(Path.GetTempPath(), "cyvoria-tests")

    ''' <summary>
    ''' Runs once, before the first test of the class. The key tree is deleted before it is created
    ''' again, so UpdateatStartup is the only value in it. Passing False to DeleteSubKeyTree means a
    ''' missing key raises no error, which lets the first run go ahead.
    ''' </summary>
    Shared Sub New()
        Directory.CreateDirectory(Path.Combine(Temp, "MyEncoding"))
        ' The one section header, TestFont, is the user encoding that
        ' SwitchingToAUserEncodingDropsTamil99 picks by name in cbEncoding.
        File.WriteAllText(Path.Combine(Temp, "MyEncoding", "MyEncoding.ini"), "[TestFont]" & vbCrLf)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Temp)
        Registry.CurrentUser.DeleteSubKeyTree("Software\CyvoRia", False)
        Registry.CurrentUser.CreateSubKey("Software\CyvoRia").SetValue("UpdateatStartup", False)
    End Sub

    ''' <summary>
    ''' A default instance that was closed is replaced by a new one the next time My.Forms is read.
    ''' Showing it then runs a fresh start screen, and the tests that call Close first depend on
    ''' this.
    ''' </summary>
    Private Shared Function StartScreen() As frmStartScreen
        Dim frm As frmStartScreen = Global.CyvoRia.My.MyProject.Forms.frmStartScreen
        If Not frm.Visible Then frm.Show()
        Return frm
    End Function

    ''' <summary>Runs Act on the UI thread once Dlg is up (for a modal dialog).</summary>
    Private Shared Sub WhenShown(ByVal Dlg As Form, ByVal Act As Action)
        ' ShowDialog blocks the caller, so the work is done from a timer whose Tick runs on the UI
        ' thread inside the dialog's modal loop. WhenShown must therefore be called before the
        ' click that opens the dialog.
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Dlg.Visible Then
                                   ' The timer stops before Act runs, so Act runs once even if the
                                   ' dialog stays up.
                                   t.Stop()
                                   Act()
                               End If
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub UnicodeAndPhoneticLoadADriverThatTypesTamil()
        Dim frm = StartScreen()
        ' Index 0 first clears any driver that an earlier test left loaded. After that, encoding 1
        ' followed by keyboard 1 loads the driver this test types through.
        frm.cbKeyboard.SelectedIndex = 0
        frm.cbEncoding.SelectedIndex = 1
        frm.cbKeyboard.SelectedIndex = 1
        Dim typed As String = Path.Combine(Temp, "typed.txt")
        Environment.SetEnvironmentVariable("WIN32_FOREGROUND_TEXT", typed)
        ' The file is deleted so that text from an earlier test is not read back with this one.
        File.Delete(typed)
        Try
            ' For letters, a virtual-key code is the letter's upper-case code, so 65 and 77 press
            ' a m m a a. Each key goes down with flag 0 and up with flag 2.
            For Each vk As Byte In {65, 77, 77, 65, 65}
                keybd_event(vk, 0, 0, IntPtr.Zero)
                keybd_event(vk, 0, 2, IntPtr.Zero)
            Next
        Finally
            ' This is in Finally so the driver is unloaded even when a keystroke throws, and no
            ' hook is left to catch later tests' keys.
            frm.cbKeyboard.SelectedIndex = 0
        End Try
        Assert.Equal("அம்மா", File.ReadAllText(typed))
    End Sub

    ' The second: a backspace after a consonant with a prefix sign (ெ) takes off the sign only.
    <Theory>
    <InlineData("ButtonUyir1 ButtonMei10 ButtonModifierAyutham ButtonMei10 ButtonModifier1", "அம்மா")>
    <InlineData("ButtonUyir1 ButtonModifier6 ButtonMei10 ButtonBackSpace ButtonMei10", "அமம")>
    Public Sub EeZeeTamilKeysJoinIntoSyllables(ByVal Keys As String, ByVal Expected As String)
        Dim typed As String = Path.Combine(Temp, "typed.txt")
        Environment.SetEnvironmentVariable("WIN32_FOREGROUND_TEXT", typed)
        File.Delete(typed)
        ' A new form rather than the default instance, so each case starts with no letters
        ' pending.
        Dim kb As New frmeeZeeTamil
        kb.Show()
        For Each key As String In Keys.Split(" "c)
            ' Passing True makes Find search nested containers. Indexing with (0) throws if no
            ' control has that name.
            CType(kb.Controls.Find(key, True)(0), Button).PerformClick()
        Next
        kb.Close()
        Assert.Equal(Expected, File.ReadAllText(typed))
    End Sub

    ' Closing with the Phonetic keyboard open saves its combo index, 2; the next start opens it again.
    ' The start screen stays up: under Mono a worker's fade-out started during Load runs off the UI
    ' thread (InvokeRequired is False there) and hangs the program.
    <Fact>
    Public Sub AKeyboardLeftOpenOpensAgainAtTheNextStart()
        ' The close saves the start screen's choices. The two values below are then written over
        ' them before the next start reads them.
        StartScreen().Close()
        ' True opens the key for writing. The key exists because the shared constructor created
        ' it.
        Dim settings As RegistryKey = Registry.CurrentUser.OpenSubKey("Software\CyvoRia", True)
        ' The keyboard index is stored as a Byte, in the form the start screen itself writes.
        settings.SetValue("OSK", CByte(2))
        settings.SetValue("MinimizeAfterOSK", False)
        Dim frm = StartScreen()
        Try
            Assert.True(Global.CyvoRia.My.MyProject.Forms.frmKeyboard.Visible)
        Finally
            ' Setting index 0 and hiding the tray icon return the start screen to its default
            ' state for the tests that follow.
            frm.cbOnscreenKeyboard.SelectedIndex = 0
            frm.NotifyIconCyvoRia.Visible = False
        End Try
    End Sub

    <Fact>
    Public Sub OptionsAreKeptInTheRegistry()
        Dim frm = StartScreen()
        ' The same default dialog is used for both openings, so after Cancel its boxes still hold
        ' what it loaded.
        Dim dlg As dlgSettings = Global.CyvoRia.My.MyProject.Forms.dlgSettings
        WhenShown(dlg, Sub()
                           dlg.cbEnableHotKey.Checked = True
                           dlg.cbCtrl.Checked = True
                           dlg.cbShift.Checked = True
                           dlg.cboKey.SelectedIndex = 4
                           dlg.cbTamilNUM.Checked = True
                           dlg.OK_Button.PerformClick()
                       End Sub)
        frm.mnuOptions.PerformClick()
        ' CStr of an enum gives its number as text, so the saved vKey is expected as "115" for F4.
        ' Index 4 of cboKey is F4, as the second opening checks.
        frm.Close()
        Assert.Equal(CStr(Keys.F4), Registry.CurrentUser.OpenSubKey("Software\CyvoRia").GetValue("vKey"))
        ' A new instance reads the saved options, and the Tamil-numerals choice shows in its
        ' context menu.
        frm = StartScreen()
        Assert.True(frm.CMenuTamilNumbers.Checked)
        Dim key As Object = Nothing
        ' The second opening only reads what was loaded, and it cancels so nothing is saved again.
        WhenShown(dlg, Sub()
                           key = dlg.cboKey.SelectedItem
                           dlg.Cancel_Button.PerformClick()
                       End Sub)
        frm.mnuOptions.PerformClick()
        Assert.Equal("F4", key)
        ' And, unlike AndAlso, evaluates all three checks. Alt was never ticked.
        Assert.True(dlg.cbCtrl.Checked And dlg.cbShift.Checked And Not dlg.cbAlt.Checked)
    End Sub

    <Fact>
    Public Sub ToolsMenuOpensItsForms()
        Dim frm = StartScreen()
        frm.mnuNumberinWords.PerformClick()
        frm.mnuWordstoNumbers.PerformClick()
        frm.mnuSpecialCharacters.PerformClick()
        ' Last picks the most recently opened words form if there is more than one.
        Dim words As Form = Application.OpenForms.OfType(Of NumberModule.frmNuminWords).Last()
        Try
            words.Controls.Find("txtNumber", True)(0).Text = "2025"
            CType(words.Controls.Find("btnGet", True)(0), Button).PerformClick()
            ' The expected words are compared exactly, including the two spaces between them.
            Assert.Equal("இரண்டாயிரத்து  இருபத்தைந்து", words.Controls.Find("txtInWords", True)(0).Text)
            Assert.NotEmpty(Application.OpenForms.OfType(Of NumberModule.frmWordstoNUM))
            Assert.NotEmpty(Application.OpenForms.OfType(Of SpecialCharacter.frmSpecialCharacter))
        Finally
            ' ToList copies OpenForms first, because closing a form removes it from that
            ' collection while it is being walked. The start screen is left open for later tests.
            For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot frm).ToList()
                f.Close()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub SwitchingToAUserEncodingDropsTamil99()
        ' Closing and reopening gives combo boxes in their start-up state.
        StartScreen().Close()
        Dim frm = StartScreen()
        frm.cbEncoding.SelectedIndex = 1
        frm.cbKeyboard.SelectedIndex = 4
        frm.cbEncoding.SelectedItem = "TestFont"
        ' After TestFont is picked, the keyboard list has three entries and the choice falls back
        ' to 0.
        Assert.Equal(0, frm.cbKeyboard.SelectedIndex)
        Assert.Equal(3, frm.cbKeyboard.Items.Count)
        ' Switching back means the user encoding is not the choice left saved for later tests.
        frm.cbEncoding.SelectedIndex = 1
    End Sub

    ' frmUpdate downloading through the HTTP proxy at Port, with Watch called on each tick of a timer
    ' until the message box it ends with is up: that box's text.
    Private Shared Function RunUpdate(ByVal Port As Integer, Optional ByVal Watch As Action(Of frmUpdate) = Nothing) As String
        ' The default proxy receives every WebRequest, so a request to any host reaches the local
        ' listener at Port, or fails if nothing listens there.
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & Port)
        File.Delete(Path.Combine(Path.GetTempPath(), "cyvoriasetup.exe"))
        Dim dlg As New frmUpdate
        Dim text As String = Nothing
        Dim t As New Timer With {.Interval = 20}
        AddHandler t.Tick, Sub()
                               ' The message box is found by its type name and its text is read
                               ' from a private field. Watch runs on every tick until the box
                               ' appears.
                               Dim box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                               If box Is Nothing Then
                                   If Watch IsNot Nothing Then Watch(dlg)
                                   Return
                               End If
                               t.Stop()
                               text = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
                               box.Close()
                           End Sub
        t.Start()
        ' ShowDialog blocks while the timer ticks inside its loop. The result is Nothing if the
        ' dialog closes without a message box.
        dlg.ShowDialog()
        Return text
    End Function

    ' No proxy listens at the port: the download's own error is shown, and the missing file is not started.
    <Fact>
    Public Sub AFailedUpdateDownloadShowsItsError()
        Dim port As Integer = 18766
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
        Dim expected As String = Nothing
        Try
            ' Call is needed because a statement cannot begin with New. Downloading through the
            ' same closed port produces the WebException message the dialog is expected to show.
            Call New WebClient().DownloadData("http://www.updates.example/files/cyvoriasetup.exe")
        Catch ex As WebException
            expected = ex.Message
        End Try
        Assert.Equal(expected, RunUpdate(port))
    End Sub

    ' A server that sends no length: while the first KB is in, the progress shows 0%.
    <Fact>
    Public Sub AnUpdateOfUnknownLengthShowsItsProgress()
        ' Port 0 lets the system pick a free port, which is read back from LocalEndpoint when
        ' RunUpdate is called.
        Dim server As New Sockets.TcpListener(IPAddress.Loopback, 0)
        server.Start()
        Dim seen As New Threading.ManualResetEvent(False)
        Dim serve As New Threading.Thread(Sub()
                                              Using c = server.AcceptTcpClient(), s = c.GetStream()
                                                  Dim r As New StreamReader(s)
                                                  ' This skips the request headers up to the blank
                                                  ' line. ReadLine's Nothing at end of stream compares
                                                  ' equal to "", so the loop also stops if the client
                                                  ' closes.
                                                  Do While r.ReadLine() <> ""
                                                  Loop
                                                  ' An HTTP/1.0 reply with no Content-Length header
                                                  ' leaves the length unknown.
                                                  Dim head = Text.Encoding.ASCII.GetBytes("HTTP/1.0 200 OK" & vbCrLf & vbCrLf)
                                                  s.Write(head, 0, head.Length)
                                                  ' The 1024 bytes are the "1 KB" that the watcher
                                                  ' waits for.
                                                  s.Write(New Byte(1023) {}, 0, 1024)
                                                  ' The connection is held open, for up to 10 s, so
                                                  ' the download stays part-way while the title is
                                                  ' read. seen releases it, and the Using block then
                                                  ' closes the connection.
                                                  seen.WaitOne(10000)
                                              End Using
                                          End Sub)
        serve.Start()
        Dim title As String = Nothing
        RunUpdate(CType(server.LocalEndpoint, IPEndPoint).Port, Sub(dlg)
                                                                    ' Only the first matching tick records the title.
                                                                    If title Is Nothing AndAlso dlg.lblCompleted.Text.StartsWith("1 KB") Then
                                                                        title = dlg.Text
                                                                        seen.Set()
                                                                    End If
                                                                End Sub)
        server.Stop()
        Assert.Equal("CyvoRia Update Downloading... 0%", title)
    End Sub

    <Fact>
    Public Sub UpdateCheckOffersTheNewVersion()
        Dim frm = StartScreen()
        Dim port As Integer = 18765
        ' Five levels up from the test output folder is taken as the folder that holds stubs.
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))
        File.WriteAllText(Path.Combine(Temp, "version.txt"), "9.9.9.9")
        Dim server As Process = Process.Start("python3", """" & Path.Combine(root, "stubs", "update-server", "update_server.py") & """ " & port & " " & Temp)
        Try
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
            ' Waits up to 50 × 100 ms for the script to accept connections before the check
            ' starts.
            For i As Integer = 1 To 50
                Try
                    Using c As New Sockets.TcpClient("127.0.0.1", port)
                    End Using
                    Exit For
                Catch ex As Sockets.SocketException
                    Threading.Thread.Sleep(100)
                End Try
            Next
            frm.mnuCheckforUpdate.PerformClick()
            Dim box As Form = Nothing
            ' Messages are pumped for up to 10 s until a window with a Yes button appears.
            For i As Integer = 1 To 100
                Application.DoEvents()
                box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Controls.OfType(Of Button).Any(Function(b) b.Text = "Yes"))
                If box IsNot Nothing Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.NotNull(box)
            Dim text As String = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
            ' No declines the offer, so the test ends without starting an update.
            box.Invoke(Sub() box.Controls.OfType(Of Button).First(Function(b) b.Text = "No").PerformClick())
            Assert.Contains("New Version 9.9.9.9 available", text)
        Finally
            ' This is in Finally so the server process does not outlive a failed test.
            server.Kill()
        End Try
    End Sub

End Class
