Imports LTMMLib

Public Class StartTests

    <Fact>
    Public Sub StartTranslatesTheWindowAndListsTheStoredCalibrations()
        Ui.Run(Sub()
                   ' Language=2 selects the second language, whose texts are Italian. Cal3, Scale3
                   ' and Unit3 store calibration slot 3, and SelectedCalibration picks it.
                   Dim main As Main = Ui.StartMain("Language=2", "Cal3=4. Ruler", "Scale3=12.5", "Unit3=mm", "SelectedCalibration=3")
                   Assert.Equal("QuaraNia", main.Text)
                   Assert.Equal(Ui.IniFile, main.tsslblIniFile.Text)
                   Assert.Equal("Titolo:", main.Title.Text)
                   Assert.Equal("Esci da QuaraNia", main.ExitToolStripMenuItem.Text)
                   ' Twenty slots are listed. A slot with nothing stored shows a numbered empty
                   ' label counted from 1, so index 0 reads "1. [Vuota]".
                   Assert.Equal(20, main.SelectCalibration.Items.Count)
                   Assert.Equal("4. Ruler", main.SelectCalibration.SelectedItem)
                   Assert.Equal("1. [Vuota]", main.SelectCalibration.Items(0))
                   ' Today's date appears in the current culture's short format.
                   Assert.Equal(Date.Today.ToShortDateString(), main.txtDate.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheCaptureListsReachTheProgramThroughTheLibrary()
        Ui.Run(Sub()
                   Dim capture As New AxLTMMLib.AxltmmCaptureCtrl()
                   Dim devices As IltmmDevices = capture.VideoDevices
                   Using frm As New DevicesList(capture)
                       Assert.Equal(devices.Count, frm.lstDevices.Items.Count)
                       ' Index 1 is read from both the library's collection and the form's list,
                       ' so the form keeps the library's order.
                       Assert.Equal(devices.Item(1).FriendlyName, frm.lstDevices.Items(1))
                   End Using
                   Using frm As New CaptureVideoSetup(capture)
                       ' The setup form opens with this codec already chosen.
                       Assert.Equal("MJPEG Compressor", frm.cboCodec.Text)
                       Assert.Equal(capture.FrameRate, frm.FrameRate)
                   End Using
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeLanguageTranslatesAgainAndKeepsTheChosenCalibration()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain("Cal3=4. Ruler", "Scale3=12.5", "Unit3=mm", "SelectedCalibration=3")
                   ' The answer is queued before the click because the modal dialog blocks
                   ' PerformClick until it closes. Index 1 chooses the second language, which is
                   ' stored as "2".
                   Ui.Answer(Ui.Press("OK", Sub(dialog) CType(dialog, LanguageDialog).cboLanguage.SelectedIndex = 1))
                   main.ChangeLanguageToolStripMenuItem.PerformClick()
                   Assert.Equal("Titolo:", main.Title.Text)
                   Assert.Equal("4. Ruler", main.SelectCalibration.SelectedItem)
                   Assert.Equal("1. [Vuota]", main.SelectCalibration.Items(0))
                   Assert.Equal("2", UserSettings.GetValue("Language"))
               End Sub)
    End Sub

    <Fact>
    Public Sub ChangeLanguageWithNoneSelectedAsksForOne()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   ' The answers run in order: OK with nothing chosen, then the message box that
                   ' follows, then Cancel on the language dialog shown again, which leaves
                   ' Language at the shipped "1".
                   Ui.Answer(Ui.Press("OK", Sub(dialog) CType(dialog, LanguageDialog).cboLanguage.SelectedIndex = -1), Ui.Reply(), Ui.Press("Cancel"))
                   main.ChangeLanguageToolStripMenuItem.PerformClick()
                   Assert.Equal({"Select a language."}, Ui.Shown)
                   Assert.Equal("1", UserSettings.GetValue("Language"))
               End Sub)
    End Sub

    <Fact>
    Public Sub AboutAndHelpIndexShowTheTitleVersionAndHelp()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   ' There is one reply per message box, taken in the order the two menu items are
                   ' clicked, so Shown(0) holds the About text.
                   Ui.Answer(Ui.Reply(), Ui.Reply())
                   main.AboutToolStripMenuItem.PerformClick()
                   main.HelpToolStripMenuItem1.PerformClick()
                   Assert.Equal("QuaraNia Version 1.0.0.0", Ui.Shown(0))
                   Assert.StartsWith("QuaraNia measures on images.", Ui.Shown(1))
               End Sub)
    End Sub

    <Fact>
    Public Sub ExitClosesTheProgram()
        Ui.Run(Sub()
                   Dim main As Main = Ui.StartMain()
                   main.ExitToolStripMenuItem.PerformClick()
                   ' Exit disposes the main form rather than only hiding it.
                   Assert.True(main.IsDisposed)
               End Sub)
    End Sub

End Class
