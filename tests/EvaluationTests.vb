''' <summary>
''' Checks the evaluation dialog shown at start-up, answered by a step of the test's own through
''' Launch, and the About window opened from the main form's menu.
''' </summary>
Public Class EvaluationTests

    <Fact>
    Public Sub StartShowsTheEvaluationDialogWhichRefusesSerialsThatAreNotValid()
        ' These are filled in by the step while the modal dialog is up, and checked after Launch
        ' returns.
        Dim dialog As evalForm = Nothing
        Dim name As String = ""
        Dim stillOpen As New List(Of Boolean)
        Dim tryThenGoOn As Action(Of Form) =
            Sub(w)
                dialog = DirectCast(w, evalForm)
                name = dialog.lblAppName.Text
                ' Empty, another part's ident, and one whose code does not match.
                For Each serial As String In {"", "XX-1001-0011223344556677", "SS-1001-0011223344556677"}
                    dialog.txtSerial.Text = serial
                    dialog.btnRegister.PerformClick()
                    ' After each refused serial, Visible stays True, because only a valid serial
                    ' closes the dialog.
                    stillOpen.Add(dialog.Visible)
                Next
                dialog.btnContinue.PerformClick()
            End Sub

        ' The step answers the evaluation dialog, and each of the three Press("OK") answers one
        ' refusal message box, in the order Answer sees them.
        Dim f As Form1 = Launch(NewFolder(), {}, tryThenGoOn, Press("OK"), Press("OK"), Press("OK"))

        Assert.Equal("Sprite Sheet Producer", name)
        Assert.Equal({True, True, True}, stillOpen)
        ' None of the refused serials was written, so checkSerialNumber finds no valid serial.
        Assert.False(dialog.checkSerialNumber)
        Assert.True(f.Visible)
        Assert.Equal("Sprite Sheet Producer", f.Text)
        ' A window narrower than the settings panel gets no error; wide again, the panel keeps 220 px.
        Assert.Empty(Answer(Sub() f.Width = 300))
        f.Width = 1100
        Assert.Equal(f.SplitContainer2.Width - 220, f.SplitContainer2.SplitterDistance)
        Quit(f)
    End Sub

    <Fact>
    Public Sub AboutShowsNameAndVersionAndOKClosesIt()
        Dim f As Form1 = Start(NewFolder(), {})
        f.AboutToolStripMenuItem.PerformClick()
        ' Single fails if the menu opened no About window or more than one.
        Dim about As frmAbout = Application.OpenForms.OfType(Of frmAbout).Single
        Assert.Equal("Sprite Sheet Producer", about.lblProductName.Text)
        Assert.Equal("Version 1.0.0.0", about.lblVersion.Text)
        Assert.Equal("Copyright © 2026", about.lblCopyright.Text)
        about.btnOK.PerformClick()
        ' The window was shown modelessly, so Close also disposes it.
        Assert.True(about.IsDisposed)
        Quit(f)
    End Sub

End Class
