Imports System.IO

''' <summary>The start (Sub Main) and the main window's Help menu.</summary>
Public Class HelpMenuTests
    Implements IDisposable

    ''' <summary>
    ''' Tests drive the program start and the main window's Help menu through the UI helper, and
    ''' they read and write the same per-user settings that Sub Main reads. Each test instance takes
    ''' a snapshot of the "General" settings and the current folder when it is built, and Dispose
    ''' puts both back. That lets a test overwrite Helptips and the digit settings freely. Start
    ''' runs Sub Main with handlers that dismiss the registration form and exit the main window, and
    ''' it returns what those handlers saw.
    ''' </summary>
    Private Shared ReadOnly DigitKeys As String() = {"b", "e", "gg", "l", "r", "y", "cc", "ff"}
    ''' <summary>
    ''' GetAllSettings gives Nothing when the section holds no values, which is why Dispose checks
    ''' for Nothing before restoring.
    ''' </summary>
    Private ReadOnly SavedSettings As String(,) = GetAllSettings("DateWhiz", "General")
    Private ReadOnly StartFolder As String = Directory.GetCurrentDirectory()
    Private Shared ReadOnly ExeFolder As String = Path.GetFullPath(AppDomain.CurrentDomain.BaseDirectory).TrimEnd(Path.DirectorySeparatorChar)

    ' Puts the machine's own settings and folder back.
    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.SetCurrentDirectory(StartFolder)
        Try
            ' Deleting the whole section first removes values a test added that were not in the
            ' snapshot. DeleteSetting throws when the section is absent, hence the empty Catch.
            DeleteSetting("DateWhiz")
        Catch
        End Try
        If SavedSettings IsNot Nothing Then
            ' Row i of the snapshot holds a setting's name in column 0 and its value in column 1.
            For i As Integer = 0 To SavedSettings.GetUpperBound(0)
                SaveSetting("DateWhiz", "General", SavedSettings(i, 0), SavedSettings(i, 1))
            Next
        End If
    End Sub

    ' Stores digits as frmNag stores a key, one a setting; a short string leaves the last ones unset.
    Private Shared Sub StoreDigits(ByVal digits As String)
        ' Digits go to the keys in DigitKeys order, the same order Main joins them. For example,
        ' "7777777" stores seven digits and deletes "ff", so Main reads a seven-character key.
        For i As Integer = 0 To 7
            If i < digits.Length Then
                SaveSetting("DateWhiz", "General", DigitKeys(i), digits.Substring(i, 1))
            Else
                Try
                    ' DeleteSetting throws when the value does not exist, so a missing digit is
                    ' not an error here.
                    DeleteSetting("DateWhiz", "General", DigitKeys(i))
                Catch
                End Try
            End If
        Next
    End Sub

    ' Runs Sub Main: answers the registration request with "Register Later" when it comes, and gives
    ' back whether it came, the main window's title and whether its tooltips are on; File > Exit
    ' ends the program.
    Private Shared Function Start() As Tuple(Of Boolean, String, Boolean)
        ' The handlers below assign these locals, and they are read only after UI.Run returns.
        Dim shown As Boolean, title As String = "", tips As Boolean
        UI.Run(Sub()
                   UI.Expect(Of frmNag)(Sub(n)
                                            shown = True
                                            UI.Click(n.btnContinue)
                                        End Sub)
                   UI.Expect(Of frmDateWhiz)(Sub(w)
                                                 title = w.Text
                                                 ' Tips count as on only when the tooltip is active,
                                                 ' On is checked and Off is unchecked, so a menu left
                                                 ' half updated fails the check.
                                                 tips = w.ToolTip1.Active AndAlso w.mnuitmTurnOn.Checked AndAlso Not w.mnuitmTurnOff.Checked
                                                 w.mnuitemExit.PerformClick()
                                             End Sub)
                   ' Main is called only after both handlers are registered, so the forms it shows
                   ' are the ones the handlers answer.
                   modMiscellaneous.Main()
               End Sub)
        Return Tuple.Create(shown, title, tips)
    End Function

    <Fact>
    Public Sub Start_reads_help_tips_and_asks_for_registration_while_the_stored_digits_are_refused()
        ' Each key is refused by frmNag's rule: not divisible by 7, all zeros, a letter, a digit missing.
        For Each run In {({"on", "11111111"}), ({"off", "00000000"}), ({"on", "1234567x"}), ({"off", "7777777"})}
            SaveSetting("DateWhiz", "General", "Helptips", run(0))
            StoreDigits(run(1))
            Dim started As Tuple(Of Boolean, String, Boolean) = Start()
            Assert.True(started.Item1, run(1))
            Assert.False(modMiscellaneous.blnPgmIsRegistered, run(1))
            Assert.Equal(" DateWhiz    Calculate a date", started.Item2)
            Assert.Equal(run(0) = "on", modMiscellaneous.blnToolTipsAreActive)
            Assert.Equal(run(0) = "on", started.Item3)
        Next
    End Sub

    <Fact>
    Public Sub Help_tips_turned_off_are_kept_for_the_next_start()
        SaveSetting("DateWhiz", "General", "Helptips", "on")
        ' Refused digits make the later Start call show the registration form, which its handler
        ' expects.
        StoreDigits("11111111")
        UI.Run(Sub()
                   Dim w As frmDateWhiz = UI.MainWindow()
                   w.mnuitmTurnOff.PerformClick()
                   Assert.False(w.ToolTip1.Active)
                   Assert.True(w.mnuitmTurnOff.Checked)
                   Assert.False(w.mnuitmTurnOn.Checked)
               End Sub)
        ' Turning tips off writes "off" to the setting, and the next Start reads it back, so its
        ' Item3 is False.
        Assert.Equal("off", GetSetting("DateWhiz", "General", "Helptips"))
        Assert.False(Start().Item3)
        ' Turning tips back on is checked as well, and it also leaves the setting at "on".
        UI.Run(Sub() UI.MainWindow().mnuitmTurnOn.PerformClick())
        Assert.Equal("on", GetSetting("DateWhiz", "General", "Helptips"))
    End Sub

    <Fact>
    Public Sub About_opens_and_its_button_closes_it()
        Dim copyright As String = ""
        UI.Run(Sub()
                   UI.Expect(Of frmAbout)(Sub(a)
                                              copyright = a.lblCopyright.Text
                                              UI.Click(a.btnOK)
                                          End Sub)
                   Dim w As frmDateWhiz = UI.MainWindow()
                   w.mnuitmAbout.PerformClick()
                   Assert.Equal(w.Label2.Text, copyright)
               End Sub)
    End Sub

    <Fact>
    Public Sub Repair_shows_its_steps()
        UI.Run(Sub() UI.MainWindow().mnuitmDateWhizRepair.PerformClick())
        ' Single also asserts that Repair shows exactly one message box.
        Assert.Contains("Steps to repair DateWhiz:", UI.Messages.Single())
    End Sub

    <Fact>
    Public Sub Help_item_is_enabled_only_in_a_start_folder_holding_the_exe_and_its_help_page()
        Dim exeOnly As String = UI.NewFolder()
        File.Copy(Path.Combine(ExeFolder, "DateWhiz.exe"), Path.Combine(exeOnly, "DateWhiz.exe"))
        ' Only the exe folder holds both the exe and the help page. The folder with just the exe
        ' and the empty folder both leave the item disabled.
        For Each folder In {Tuple.Create(ExeFolder, True), Tuple.Create(exeOnly, False), Tuple.Create(UI.NewFolder(), False)}
            Directory.SetCurrentDirectory(folder.Item1)
            UI.Run(Sub() Assert.Equal(folder.Item2, UI.MainWindow().mnuitmHelpHtml.Enabled))
        Next
    End Sub

    <Fact>
    Public Sub Help_starts_the_browser_with_the_help_page_or_says_it_failed()
        Dim log As String = Path.Combine(UI.NewFolder(), "pages.log")
        ' The stubs folder goes first on PATH, so its browser stub starts instead of a real
        ' browser and writes the page it got to the log named by IEXPLORE_STUB_LOG.
        Dim stubs As String = Path.GetFullPath(Path.Combine(ExeFolder, "..", "..", "..", "..", "stubs"))
        Dim systemPath As String = Environment.GetEnvironmentVariable("PATH")
        Directory.SetCurrentDirectory(ExeFolder)
        Environment.SetEnvironmentVariable("IEXPLORE_STUB_LOG", log)
        Try
            Environment.SetEnvironmentVariable("PATH", stubs & Path.PathSeparator & systemPath)
            UI.Run(Sub() UI.MainWindow().mnuitmHelpHtml.PerformClick())
            Dim waited As Integer = 0
            ' The stub runs as a separate process, so the log is polled every 100 ms for about ten
            ' seconds.
            Do Until File.Exists(log) OrElse waited > 100
                Threading.Thread.Sleep(100)
                waited += 1
            Loop
            Assert.Equal(Path.Combine(ExeFolder, "DateWhiz.htm"), File.ReadAllText(log).Trim())
            Assert.Empty(UI.Messages)

            ' A PATH holding only an empty folder leaves no browser to start, so the failure
            ' message is expected.
            Environment.SetEnvironmentVariable("PATH", UI.NewFolder())
            UI.Run(Sub() UI.MainWindow().mnuitmHelpHtml.PerformClick())
            Assert.StartsWith("Process to start Internet Explorer", UI.Messages.Single())
        Finally
            ' Environment variables are process-wide, so they are restored even when an assertion
            ' fails.
            Environment.SetEnvironmentVariable("PATH", systemPath)
            Environment.SetEnvironmentVariable("IEXPLORE_STUB_LOG", Nothing)
        End Try
    End Sub

    <Fact>
    Public Sub Registration_refuses_each_bad_key_and_asks_again_until_cancelled()
        Dim result As DialogResult
        UI.Run(Sub()
                   UI.Expect(Of frmNag)(Sub(n)
                                            UI.Click(n.btnRegisterNow)
                                            result = n.DialogResult
                                        End Sub)
                   ' The typed entries are refused in order: seven characters, a letter, all
                   ' zeros, then remainder 4 under the divisible-by-7 rule. The final Nothing
                   ' leads to the cancel message.
                   For Each key In {"1234567", "1234567a", "00000000", "11111111", Nothing}
                       UI.Type(key)
                   Next
                   UI.MainWindow().mnuitmRegistration.PerformClick()
               End Sub)
        ' The five messages are one per typed entry, in the same order.
        Assert.Equal(5, UI.Messages.Count)
        Assert.Equal("Registration key length must be 8 and it is not.", UI.Messages(0))
        Assert.Equal("Registration key entered is not numeric.", UI.Messages(1))
        Assert.StartsWith("Registration key is invalid.", UI.Messages(2))
        Assert.StartsWith("Registration key is invalid.", UI.Messages(3))
        Assert.Equal("You have cancelled the registration process.", UI.Messages(4))
        Assert.Equal(DialogResult.Cancel, result)
        Assert.False(modMiscellaneous.blnPgmIsRegistered)
    End Sub

End Class
