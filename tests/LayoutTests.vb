''' <summary>
''' Drives saving, opening and clearing sprite-sheet layouts through Form1's menus and buttons, with
''' TestApp's Answer pressing the dialog buttons. It also checks the settings file that is read at
''' start-up. A layout file holds five setting lines followed by one image path per line. The tests
''' read layouts back either through a fresh Form1 or by counting the file's lines.
''' </summary>
Public Class LayoutTests

    <Fact>
    Public Sub SaveNewAndOpenLayout()
        Dim f As Form1 = StartWithImages(ThreeImages())
        f.txtColumnCount.Value = 2
        f.txtXOffset.Value = 1
        f.txtYOffset.Value = -1
        ' Moving the third entry up gives an order that is not sorted, so the later check shows
        ' that Open restores the saved order.
        f.lstFileList.Items(2).Selected = True
        f.btnMoveUp.PerformClick()
        Dim order As String() = Names(f)
        Dim layout As String = IO.Path.Combine(NewFolder(), "walk.ssl")
        f.SaveFileDialog1.FileName = layout
        ' With no current layout, this button brings up the save dialog, whose file name was
        ' preset above, and Save writes the layout there.
        Answer(AddressOf f.ToolStripButton2.PerformClick, Press("Save"))
        Assert.Equal(layout, f.currentLayout)

        ' New offers to save the current layout first; No clears the list and the sheet.
        Answer(AddressOf f.NewSpriteSheetLayoutToolStripMenuItem.PerformClick, Press("No"))
        Assert.Empty(f.lstFileList.Items)
        Assert.Null(f.bufferImage)
        Assert.Equal("", f.currentLayout)
        ' These settings are changed here so that the check after Open shows they were read back
        ' from the file.
        f.txtColumnCount.Value = 6
        f.txtXOffset.Value = 0

        f.OpenFileDialog1.FileName = layout
        Answer(AddressOf f.OpenSpriteSheetLayoutToolStripMenuItem.PerformClick, Press("Open"))
        Assert.Equal(order, Names(f))
        ' Items are tagged with full paths, and all three images were made in the one folder that
        ' loadDir points into.
        Assert.Equal(IO.Path.Combine(IO.Path.GetDirectoryName(CStr(f.loadDir)), order(0)), f.lstFileList.Items(0).Tag)
        ' The 8, 8 came from the first added image's size; 2, 1 and -1 are the values set before
        ' saving.
        Assert.Equal({8D, 8D, 2D, 1D, -1D}, Values(f))
        Assert.Equal(layout, f.currentLayout)
        ' Three 8-px images in two columns make 2 cells across and 2 rows, so the sheet is 16 by
        ' 16.
        Assert.Equal(New Size(16, 16), f.bufferImage.Size)
        Quit(f)
    End Sub

    <Fact>
    Public Sub SaveAsksForANameOnlyWhenThereIsNone()
        Dim f As Form1 = StartWithImages(ThreeImages())
        Dim layout As String = IO.Path.Combine(NewFolder(), "a.ssl")
        f.currentLayout = layout
        ' With a current layout, Save opens no dialog; the file gets five setting lines plus one
        ' per image, so 8 lines for three images.
        Assert.Empty(Answer(AddressOf f.SaveSpriteSheetLayoutToolStripMenuItem.PerformClick))
        Assert.Equal(8, IO.File.ReadAllLines(layout).Length)

        ' Save As always asks; Cancel saves nothing and leaves no current layout.
        Answer(AddressOf f.SaveSpriteSheetLayoutAsToolStripMenuItem.PerformClick, Press("Cancel"))
        Assert.Equal("", f.currentLayout)
        Quit(f)
    End Sub

    <Fact>
    Public Sub CommandLineLayoutOpensAfterTheSettings()
        Dim folder As String = NewFolder()
        Dim image As String = MakeImage(folder, "walk1.png", 8, 8, Color.Red)
        Dim layout As String = IO.Path.Combine(folder, "walk.ssl")
        ' The lines are width, height, columns, X offset and Y offset, then one image path per
        ' line; here the same image is listed twice.
        IO.File.WriteAllLines(layout, {"8", "8", "3", "0", "0", image, image})
        Dim appData As String = NewFolder()
        ' Eight lines: the five values, the auto-update flag, then two empty lines.
        IO.File.WriteAllLines(IO.Path.Combine(appData, "settings.txt"), {"16", "16", "5", "0", "0", "True", "", ""})

        Dim f As Form1 = Start(appData, {layout})

        ' Width and column count come from the layout, while the checkbox is set only by the
        ' settings, so the layout is applied after the settings.
        Assert.Equal({"walk1.png", "walk1.png"}, Names(f))
        Assert.Equal({8D, 3D}, {f.txtSpriteWidth.Value, f.txtColumnCount.Value})
        Assert.True(f.chkUpdateAuto.Checked)
        Assert.Equal(layout, f.currentLayout)
        ' Two 8-px images in three columns fill one row, so the sheet is 16 by 8.
        Assert.Equal(New Size(16, 8), f.bufferImage.Size)
        Quit(f)
    End Sub

    <Fact>
    Public Sub UnreadableLayoutGetsAMessage()
        Dim folder As String = NewFolder()
        Dim notLayout As String = MakeImage(folder, "walk1.png", 8, 8, Color.Red)
        ' A PNG given as the layout brings up one message box, answered OK; nothing is loaded and
        ' the column count keeps the designer's 6.
        Dim f As Form1 = Start(NewFolder(), {notLayout}, Press("OK"))
        Assert.Empty(f.lstFileList.Items)
        Assert.Equal("", f.currentLayout)
        Assert.Equal(6, f.txtColumnCount.Value)
        Quit(f)
    End Sub

    <Fact>
    Public Sub SettingsAreKeptBetweenRunsAndAFirstRunKeepsTheDesignersValues()
        Dim appData As String = NewFolder()
        ' A new appData folder has no settings file, so the designer's values stay.
        Dim f As Form1 = Start(appData, {})
        Assert.Equal({32D, 32D, 6D, 0D, 0D}, Values(f))
        Assert.False(f.chkUpdateAuto.Checked)

        f.txtSpriteWidth.Value = 24
        f.txtSpriteHeight.Value = 20
        f.txtColumnCount.Value = 4
        f.txtXOffset.Value = -3
        f.txtYOffset.Value = 2
        f.chkUpdateAuto.Checked = True
        f.loadDir = "/art/walk1.png"
        f.saveDir = "/out/sheet.png"
        ' Closing asks about the layout; No skips saving it, but the settings are still written
        ' for the next Start on the same folder.
        Answer(AddressOf f.Close, Press("No"))
        Assert.True(f.IsDisposed)

        Dim g As Form1 = Start(appData, {})
        Assert.Equal({24D, 20D, 4D, -3D, 2D}, Values(g))
        Assert.True(g.chkUpdateAuto.Checked)
        Assert.Equal({"/art/walk1.png", "/out/sheet.png"}, {g.loadDir, g.saveDir})
        Quit(g)
    End Sub

    <Fact>
    Public Sub ClosingAsksToSaveTheLayout()
        Dim f As Form1 = StartWithImages(ThreeImages())
        Dim layout As String = IO.Path.Combine(NewFolder(), "a.ssl")
        f.currentLayout = layout

        ' Cancel stops the close and writes no layout.
        Answer(AddressOf f.Close, Press("Cancel"))
        Assert.False(f.IsDisposed)
        Assert.False(IO.File.Exists(layout))

        ' Exit goes through the same prompt, and Yes saves to currentLayout before the form
        ' closes.
        Answer(AddressOf f.ExitToolStripMenuItem.PerformClick, Press("Yes"))
        Assert.True(f.IsDisposed)
        Assert.True(IO.File.Exists(layout))
    End Sub

End Class
