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

    Shared Sub New()
        Directory.CreateDirectory(Path.Combine(Temp, "MyEncoding"))
        File.WriteAllText(Path.Combine(Temp, "MyEncoding", "MyEncoding.ini"), "[TestFont]" & vbCrLf)
        Environment.SetEnvironmentVariable("XDG_CONFIG_HOME", Temp)
        Registry.CurrentUser.DeleteSubKeyTree("Software\CyvoRia", False)
        Registry.CurrentUser.CreateSubKey("Software\CyvoRia").SetValue("UpdateatStartup", False)
    End Sub

    Private Shared Function StartScreen() As frmStartScreen
        Dim frm As frmStartScreen = Global.CyvoRia.My.MyProject.Forms.frmStartScreen
        If Not frm.Visible Then frm.Show()
        Return frm
    End Function

    ''' <summary>Runs Act on the UI thread once Dlg is up (for a modal dialog).</summary>
    Private Shared Sub WhenShown(ByVal Dlg As Form, ByVal Act As Action)
        Dim t As New Timer With {.Interval = 50}
        AddHandler t.Tick, Sub()
                               If Dlg.Visible Then
                                   t.Stop()
                                   Act()
                               End If
                           End Sub
        t.Start()
    End Sub

    <Fact>
    Public Sub UnicodeAndPhoneticLoadADriverThatTypesTamil()
        Dim frm = StartScreen()
        frm.cbKeyboard.SelectedIndex = 0
        frm.cbEncoding.SelectedIndex = 1
        frm.cbKeyboard.SelectedIndex = 1
        Dim typed As String = Path.Combine(Temp, "typed.txt")
        Environment.SetEnvironmentVariable("WIN32_FOREGROUND_TEXT", typed)
        File.Delete(typed)
        Try
            For Each vk As Byte In {65, 77, 77, 65, 65}
                keybd_event(vk, 0, 0, IntPtr.Zero)
                keybd_event(vk, 0, 2, IntPtr.Zero)
            Next
        Finally
            frm.cbKeyboard.SelectedIndex = 0
        End Try
        Assert.Equal("அம்மா", File.ReadAllText(typed))
    End Sub

    <Fact>
    Public Sub EeZeeTamilKeysJoinIntoSyllables()
        Dim typed As String = Path.Combine(Temp, "typed.txt")
        Environment.SetEnvironmentVariable("WIN32_FOREGROUND_TEXT", typed)
        File.Delete(typed)
        Dim kb As New frmeeZeeTamil
        kb.Show()
        For Each key As Button In {kb.ButtonUyir1, kb.ButtonMei10, kb.ButtonModifierAyutham, kb.ButtonMei10, kb.ButtonModifier1}
            key.PerformClick()
        Next
        kb.Close()
        Assert.Equal("அம்மா", File.ReadAllText(typed))
    End Sub

    <Fact>
    Public Sub OptionsAreKeptInTheRegistry()
        Dim frm = StartScreen()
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
        frm.Close()
        Assert.Equal(CStr(Keys.F4), Registry.CurrentUser.OpenSubKey("Software\CyvoRia").GetValue("vKey"))
        frm = StartScreen()
        Assert.True(frm.CMenuTamilNumbers.Checked)
        Dim key As Object = Nothing
        WhenShown(dlg, Sub()
                           key = dlg.cboKey.SelectedItem
                           dlg.Cancel_Button.PerformClick()
                       End Sub)
        frm.mnuOptions.PerformClick()
        Assert.Equal("F4", key)
        Assert.True(dlg.cbCtrl.Checked And dlg.cbShift.Checked And Not dlg.cbAlt.Checked)
    End Sub

    <Fact>
    Public Sub ToolsMenuOpensItsForms()
        Dim frm = StartScreen()
        frm.mnuNumberinWords.PerformClick()
        frm.mnuWordstoNumbers.PerformClick()
        frm.mnuSpecialCharacters.PerformClick()
        Dim words As Form = Application.OpenForms.OfType(Of NumberModule.frmNuminWords).Last()
        Try
            words.Controls.Find("txtNumber", True)(0).Text = "2025"
            CType(words.Controls.Find("btnGet", True)(0), Button).PerformClick()
            Assert.Equal("இரண்டாயிரத்து  இருபத்தைந்து", words.Controls.Find("txtInWords", True)(0).Text)
            Assert.NotEmpty(Application.OpenForms.OfType(Of NumberModule.frmWordstoNUM))
            Assert.NotEmpty(Application.OpenForms.OfType(Of SpecialCharacter.frmSpecialCharacter))
        Finally
            For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x IsNot frm).ToList()
                f.Close()
            Next
        End Try
    End Sub

    <Fact>
    Public Sub SwitchingToAUserEncodingDropsTamil99()
        StartScreen().Close()
        Dim frm = StartScreen()
        frm.cbEncoding.SelectedIndex = 1
        frm.cbKeyboard.SelectedIndex = 4
        frm.cbEncoding.SelectedItem = "TestFont"
        Assert.Equal(0, frm.cbKeyboard.SelectedIndex)
        Assert.Equal(3, frm.cbKeyboard.Items.Count)
        frm.cbEncoding.SelectedIndex = 1
    End Sub

    <Fact>
    Public Sub UpdateCheckOffersTheNewVersion()
        Dim frm = StartScreen()
        Dim port As Integer = 18765
        Dim root As String = Path.GetFullPath(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", ".."))
        File.WriteAllText(Path.Combine(Temp, "version.txt"), "9.9.9.9")
        Dim server As Process = Process.Start("python3", """" & Path.Combine(root, "stubs", "update-server", "update_server.py") & """ " & port & " " & Temp)
        Try
            WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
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
            For i As Integer = 1 To 100
                Application.DoEvents()
                box = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Controls.OfType(Of Button).Any(Function(b) b.Text = "Yes"))
                If box IsNot Nothing Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Assert.NotNull(box)
            Dim text As String = box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box)
            box.Invoke(Sub() box.Controls.OfType(Of Button).First(Function(b) b.Text = "No").PerformClick())
            Assert.Contains("New Version 9.9.9.9 available", text)
        Finally
            server.Kill()
        End Try
    End Sub

End Class
