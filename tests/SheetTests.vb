''' <summary>
''' Checks how Form1 builds the sprite sheet: cell size taken from the first image, rows of
''' column-count cells, and offsets. It also covers reordering the list with buttons and by
''' dragging, and exporting the sheet. Pixels are read from bufferImage through TestApp's Pixel,
''' which returns 0 for transparent pixels. Those values are compared with the ARGB values of the
''' three fill colours.
''' </summary>
Public Class SheetTests

    ''' <summary>
    ''' Stored as ARGB integers so they compare directly with what Pixel returns.
    ''' </summary>
    Private Shared ReadOnly Red As Integer = Color.Red.ToArgb
    Private Shared ReadOnly Lime As Integer = Color.Lime.ToArgb
    Private Shared ReadOnly Blue As Integer = Color.Blue.ToArgb

    <Fact>
    Public Sub AddImagesLaysThemOutInRowsOfColumnCount()
        Dim folder As String = NewFolder()
        For Each kv In ThreeImages()
            MakeImage(folder, kv.Key, 8, 8, kv.Value)
        Next
        Dim f As Form1 = Start(NewFolder(), {})
        f.txtColumnCount.Value = 2
        ' Pointing loadDir into the image folder makes the open dialog list that folder, so Choose
        ' can find the names.
        f.loadDir = IO.Path.Combine(folder, "a.png")

        ' All three files are picked in a single Open.
        Answer(AddressOf f.ToolStripButton1.PerformClick, Choose("Open", "a.png", "b.png", "c.png"))

        ' The dialog gives the files in the folder's order; the sheet follows the list's.
        Dim listed As String() = Names(f)
        Assert.Equal({"a.png", "b.png", "c.png"}, listed.OrderBy(Function(n) n))
        Assert.Equal(IO.Path.Combine(folder, listed(2)), f.lstFileList.Items(2).Tag)
        ' The first add takes the first image's size for the cells.
        Assert.Equal(8, f.txtSpriteWidth.Value)
        Assert.Equal(New Size(16, 16), f.bufferImage.Size)
        Assert.Same(f.bufferImage, f.pbSheet.Image)
        ' Three 8-px images in two columns make 2 cells across and 2 rows, so the sheet is 16 by
        ' 16 and the fourth cell stays empty.
        Assert.Equal({"3", "16", "16"}, {f.lblSpriteCount.Text, f.lblSheetWidth.Text, f.lblSheetHeight.Text})
        ' Samples are taken at the cell centres (4,4), (12,4) and (4,12), then at the empty fourth
        ' cell, which is why a transparent 0 is appended.
        Dim colors As Integer() = listed.Select(Function(n) ThreeImages()(n).ToArgb).Concat({0}).ToArray
        Assert.Equal(colors, {Pixel(f, 4, 4), Pixel(f, 12, 4), Pixel(f, 4, 12), Pixel(f, 12, 12)})
        Quit(f)
    End Sub

    <Fact>
    Public Sub FirstAddSizeStaysWithinTheBoxesAndLaterAddsKeepIt()
        Dim folder As String = NewFolder()
        MakeImage(folder, "wide.png", 150, 6, Color.Red)
        MakeImage(folder, "small.png", 4, 4, Color.Blue)
        Dim f As Form1 = Start(NewFolder(), {})
        f.loadDir = IO.Path.Combine(folder, "wide.png")

        Answer(AddressOf f.Button1.PerformClick, Choose("Open", "wide.png"))
        ' The 150-px width comes out as 100 while the height of 6 is kept.
        Assert.Equal({100D, 6D}, {f.txtSpriteWidth.Value, f.txtSpriteHeight.Value})

        Answer(AddressOf f.AddImagesToolStripMenuItem.PerformClick, Choose("Open", "small.png"))
        ' The second add leaves the cell size unchanged, even though that image is 4 by 4.
        Assert.Equal({100D, 6D}, {f.txtSpriteWidth.Value, f.txtSpriteHeight.Value})
        ' The wide image is cut at its cell's edge, so the second cell starts with the blue one.
        Assert.Equal(New Size(200, 6), f.bufferImage.Size)
        ' x 99 is the last column of cell 0, and x 100 is the first column of cell 1.
        Assert.Equal({Red, Blue}, {Pixel(f, 99, 0), Pixel(f, 100, 0)})
        Quit(f)
    End Sub

    <Fact>
    Public Sub SettingsRebuildOnlyWhenAutomaticAndOffsetsStayInTheCell()
        Dim f As Form1 = StartWithImages(ThreeImages())
        ' With auto update on, each change rebuilds the sheet at once, so the pixels below reflect
        ' both offsets.
        f.chkUpdateAuto.Checked = True
        f.txtXOffset.Value = 3
        f.txtYOffset.Value = -2
        ' Cell 0 holds red from x 3 and up to y 5; its overhang is cut, not drawn into cell 1.
        Assert.Equal({0, Red, 0, 0, Lime}, {Pixel(f, 2, 0), Pixel(f, 7, 5), Pixel(f, 7, 6), Pixel(f, 9, 0), Pixel(f, 11, 0)})

        f.chkUpdateAuto.Checked = False
        ' With auto update off, setting one column leaves the sheet at 24 by 8 until Rebuild makes
        ' it 8 by 24.
        f.txtColumnCount.Value = 1
        Assert.Equal(New Size(24, 8), f.bufferImage.Size)
        f.btnRebuildSheet.PerformClick()
        Assert.Equal(New Size(8, 24), f.bufferImage.Size)
        Quit(f)
    End Sub

    <Fact>
    Public Sub PreviewRemoveAndUpDown()
        Dim f As Form1 = StartWithImages(ThreeImages())
        Dim items As ListView.ListViewItemCollection = f.lstFileList.Items

        items(1).Selected = True
        ' Selecting an entry shows its image in the preview at its own 8 by 8 size.
        Assert.Equal(New Size(8, 8), f.pbPreview.Image.Size)
        f.btnMoveUp.PerformClick()
        Assert.Equal({"b.png", "a.png", "c.png"}, Names(f))
        ' The moved entry stays selected, so Up or Down can be pressed again.
        Assert.True(items(0).Selected)
        ' Auto update is off, yet cell 0 now shows lime, so a move rebuilds the sheet by itself.
        Assert.Equal(Lime, Pixel(f, 0, 0))
        ' At the top, Up does nothing.
        f.btnMoveUp.PerformClick()
        Assert.Equal("b.png", items(0).Text)

        items(0).Selected = False
        items(2).Selected = True
        f.btnMoveDown.PerformClick()
        ' At the bottom of the list, Down leaves c.png in place.
        Assert.Equal("c.png", items(2).Text)
        ' c.png is still selected, so this removes it.
        f.Button2.PerformClick()
        Assert.Equal({"b.png", "a.png"}, Names(f))
        Quit(f)
    End Sub

    <Fact>
    Public Sub EmptyListLeavesNoSheet()
        Dim f As Form1 = StartWithImages(ThreeImages())
        ' Clearing the items directly changes nothing until the rebuild, which then sets no image
        ' and a count of 0.
        f.lstFileList.Items.Clear()
        f.btnRebuildSheet.PerformClick()
        Assert.Null(f.bufferImage)
        Assert.Null(f.pbSheet.Image)
        Assert.Equal("0", f.lblSpriteCount.Text)
        Quit(f)
    End Sub

    ''' <summary>
    ''' Drags the first entry to below the last with the real pointer (xdotool on this display),
    ''' holding Ctrl when copy is set, while this thread keeps the form's messages going.
    ''' </summary>
    Private Shared Sub DragFirstToEnd(ByVal lv As ListView, ByVal copy As Boolean)
        ' Activated first so the pointer's events go to this form.
        lv.FindForm.Activate()
        ' The drag starts 5 px inside the first row and ends 40 px below the last row, past every
        ' item.
        Dim a As Point = lv.PointToScreen(New Point(20, lv.Items(0).Bounds.Top + 5))
        Dim b As Point = lv.PointToScreen(New Point(20, lv.Items(lv.Items.Count - 1).Bounds.Bottom + 40))
        Dim ctrl As String = If(copy, "keydown ctrl sleep 0.2", "")
        ' Six steps from a to b; with integer division, (b.Y - a.Y) * 6 \ 6 makes the sixth step
        ' land exactly on b.
        Dim moves As String = String.Join(" ", Enumerable.Range(1, 6).Select(Function(i) $"mousemove {a.X} {a.Y + (b.Y - a.Y) * i \ 6} sleep 0.1"))
        ' The first click selects the entry before the drag, and keyup ctrl is sent whether or not
        ' Ctrl was pressed.
        Dim p As Process = Process.Start("xdotool", $"mousemove {a.X} {a.Y} click 1 sleep 0.3 mousedown 1 sleep 0.2 {ctrl} {moves} mouseup 1 sleep 0.2 keyup ctrl")
        ' The form only sees the mouse if this thread pumps its messages, so the loop keeps doing
        ' so until the tool exits.
        While Not p.HasExited
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        ' One more pass handles the messages queued by the final mouse-up.
        Application.DoEvents()
    End Sub

    <Fact>
    Public Sub DraggingMovesAndCtrlDraggingCopies()
        Dim f As Form1 = StartWithImages(ThreeImages())
        f.chkUpdateAuto.Checked = True

        DragFirstToEnd(f.lstFileList, False)
        Assert.Equal({"b.png", "c.png", "a.png"}, Names(f))
        ' Auto update is on, so after the move, cell 0 holds lime and cell 2 (x 16) holds red.
        Assert.Equal({Lime, Red}, {Pixel(f, 0, 0), Pixel(f, 16, 0)})

        DragFirstToEnd(f.lstFileList, True)
        Assert.Equal({"b.png", "c.png", "a.png", "b.png"}, Names(f))
        ' The copy adds a fourth entry, and with six columns the four 8-px cells make one row of
        ' 32 by 8.
        Assert.Equal(New Size(32, 8), f.bufferImage.Size)
        Quit(f)
    End Sub

    <Theory>
    <InlineData("sheet.png", "89-50-4E-47")>
    <InlineData("sheet.jpg", "FF-D8-FF")>
    <InlineData("sheet.bmp", "42-4D")>
    Public Sub ExportSavesTheSheetInTheNamedType(ByVal name As String, ByVal header As String)
        Dim f As Form1 = StartWithImages(ThreeImages())
        Dim path As String = IO.Path.Combine(NewFolder(), name)
        f.SaveFileDialog1.FileName = path

        ' Save answers the dialog, and OK answers the message box that follows.
        Dim seen As List(Of String) = Answer(AddressOf f.btnExportSheet.PerformClick, Press("Save"), Press("OK"))

        Assert.Equal(2, seen.Count)
        ' header.Length \ 3 + 1 counts the bytes in the dashed hex text: 11 characters give 4
        ' bytes, 8 give 3 and 5 give 2.
        Assert.Equal(header, BitConverter.ToString(IO.File.ReadAllBytes(path).Take(header.Length \ 3 + 1).ToArray))
        Using saved As New Bitmap(path)
            Assert.Equal(f.bufferImage.Size, saved.Size)
        End Using
        ' saveDir takes the exported path, and the settings file keeps it between runs.
        Assert.Equal(path, f.saveDir)
        Quit(f)
    End Sub

    <Fact>
    Public Sub ExportRefusesOtherTypesAndOffersRetryWhenSavingFails()
        Dim f As Form1 = StartWithImages(ThreeImages())
        Dim path As String = IO.Path.Combine(NewFolder(), "sheet.gif")
        f.SaveFileDialog1.FileName = path
        ' A .gif name brings up one message box after Save, and no file is written.
        Answer(AddressOf f.ExportSpriteSheetToolStripMenuItem.PerformClick, Press("Save"), Press("OK"))
        Assert.False(IO.File.Exists(path))

        ' /proc takes no new files: the failed save asks to retry, Yes tries again, No gives up.
        f.SaveFileDialog1.FileName = "/proc/sheet.png"
        Dim seen As List(Of String) = Answer(AddressOf f.ToolStripButton3.PerformClick, Press("Save"), Press("Yes"), Press("No"))
        ' The second retry prompt is answered No; had it asked again, Answer would close it as
        ' unexpected and the count would be 4.
        Assert.Equal(3, seen.Count)
        Quit(f)
    End Sub

End Class
