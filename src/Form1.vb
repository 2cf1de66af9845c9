''' <summary>
''' Builds a sprite sheet from a list of image files and lets the user reorder the list, save it as
''' a layout file and export the sheet as an image. Images enter lstFileList from the open dialog or
''' from a layout file, with each entry's Text holding the file name and its Tag the full path.
''' generateSheet reads those Tags in list order and draws them into bufferImage, which pbSheet
''' shows and exportSheet saves. Layouts and settings both begin with the five values from
''' sheetValues, read back by applySheetValues, so those two methods must keep the same order.
''' Settings are restored on Load and written when the form closes or Exit is chosen.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Folder that holds settings.txt, used by saveSettings and loadSettings.
    ''' </summary>
    Public appDataPath = My.Computer.FileSystem.SpecialDirectories.CurrentUserApplicationData
    Public apppath = Application.StartupPath

    ' The last image and export paths, the layout file now open ("" for none) and the sheet last built.
    Public loadDir As String = ""
    Public saveDir As String = ""
    Public currentLayout As String = ""
    Public bufferImage As Bitmap

    ''' <summary>
    ''' Shared by the save and open dialogs so both list only .ssl layout files.
    ''' </summary>
    Const layoutFilter As String = "Sprite Sheet Layout (*.ssl)|*.ssl"


    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        addimages()
    End Sub

    ''' <summary>
    ''' Appends one list entry per chosen file and then always rebuilds the sheet, whatever
    ''' chkUpdateAuto says.
    ''' </summary>
    Public Sub addimages()
        Dim s As String
        Dim itmX As ListViewItem
        Dim cnt As Integer
        Dim firstAdd As Boolean = False

        cnt = lstFileList.Items.Count

        ' The sheet takes its cell size from the first image only when the list was empty before
        ' this call.
        If cnt = 0 Then firstAdd = True


        If loadDir <> "" Then
            ' The dialog opens in the folder of the last chosen image, so "C:\art\walk1.png"
            ' starts it in "C:\art".
            OpenFileDialog1.InitialDirectory = IO.Path.GetDirectoryName(loadDir)
        End If

        ' The filter is set on every call because loadProject reuses OpenFileDialog1 with the
        ' layout filter.
        OpenFileDialog1.Filter = "Image Files|*.png;*.jpg;*.gif;*.bmp;"

        If OpenFileDialog1.ShowDialog = DialogResult.OK Then
            ' The chosen path is kept, and its folder is the starting location of the next open dialog.
            loadDir = OpenFileDialog1.FileName

            Dim fileName As String

            For Each s In OpenFileDialog1.FileNames

                ' This keeps the text after the last path separator, so "C:\art\walk1.png" shows as
                ' "walk1.png". With no separator, InStrRev gives 0 and the whole string is kept.
                fileName = Mid$(s, InStrRev(s, IO.Path.DirectorySeparatorChar) + 1)

                itmX = lstFileList.Items.Add(fileName)
                ' generateSheet, the preview, saveProject and MoveListViewItem all read the full
                ' path from Tag.
                itmX.Tag = s

            Next

            generateSheet(txtColumnCount.Value, firstAdd)

        End If
    End Sub

    ''' <summary>
    ''' Reorders entries inside the list. A drop on empty space appends the clones, and a drop on an
    ''' item inserts them before it. With A B C D, dragging A and B onto D inserts A' at 3, then B'
    ''' at D's new index 4, giving A B C A' B' D. The drag source then removes A and B, leaving C A'
    ''' B' D.
    ''' </summary>
    Private Sub lstFileList_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFileList.DragDrop
        Dim lv As ListView = DirectCast(sender, ListView)
        ' HitTest needs the pointer in list coordinates, so the screen position of the cursor is
        ' converted.
        Dim p As Point = lv.PointToClient(Cursor.Position)
        Dim dropTarget As ListViewHitTestInfo = lv.HitTest(p)

        ' The payload is the SelectedItems collection that lstFileList_MouseMove passes to
        ' DoDragDrop.
        Dim items As ListView.SelectedListViewItemCollection = DirectCast(e.Data.GetData(GetType(ListView.SelectedListViewItemCollection)), ListView.SelectedListViewItemCollection)

        Dim itm, itm1 As ListViewItem
        If dropTarget.Item Is Nothing Then
            For Each itm In items
                ' Clones are added, so the originals stay in place until the drag source removes
                ' them after a Move. Mono's Clone copies Selected, so each clone is deselected, or
                ' that removal would take it too.
                lv.Items.Add(itm.Clone).Selected = False
            Next
        Else
            For Each itm1 In items
                lv.Items.Insert(dropTarget.Item.Index, itm1.Clone).Selected = False
            Next
        End If

        If chkUpdateAuto.Checked Then
            generateSheet(txtColumnCount.Value, False)
        End If

    End Sub

   
    ''' <summary>
    ''' Handles both DragEnter and DragOver. Effect is set only for the list's own selected items,
    ''' so any other dragged data keeps its effect unchanged.
    ''' </summary>
    Private Sub lstFileList_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles lstFileList.DragEnter, lstFileList.DragOver

        If e.Data.GetDataPresent(GetType(ListView.SelectedListViewItemCollection)) Then
            ' Bit 8 of KeyState is the Ctrl key, so holding Ctrl copies the dragged items and a
            ' plain drag moves them. Mono leaves KeyState 0 during a drag, so ModifierKeys is read
            ' too, and DragOver follows the key while the drag goes on.
            If (e.KeyState And 8) = 8 OrElse (Control.ModifierKeys And Keys.Control) = Keys.Control Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.Move
            End If
        End If
    End Sub


    ''' <summary>
    ''' Any movement with the left button held starts a drag of the current selection. DoDragDrop
    ''' returns only when the drop ends, giving the effect that DragEnter chose.
    ''' </summary>
    Private Sub lstFileList_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lstFileList.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then

            Dim lv As ListView = DirectCast(sender, ListView)
            If lv.DoDragDrop(lv.SelectedItems, DragDropEffects.Move Or DragDropEffects.Copy) = DragDropEffects.Move Then
                Dim itm As ListViewItem
                ' Only the originals are still selected here, because the drop deselected every
                ' clone.
                For Each itm In lv.SelectedItems
                    lv.Items.Remove(itm)
                Next
                ' The drop rebuilt the sheet while the originals were still listed.
                If chkUpdateAuto.Checked Then generateSheet(txtColumnCount.Value, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Shows the selected image in the preview. When the selection is cleared, SelectedItems(0)
    ''' throws and the empty Catch keeps the old preview. An unreadable file is handled the same
    ''' way. The old image is disposed only after the new one has loaded.
    ''' </summary>
    Private Sub lstFileList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lstFileList.SelectedIndexChanged
        Try
            Dim loadimg As New Bitmap(lstFileList.SelectedItems(0).Tag.ToString)
            If pbPreview.Image IsNot Nothing Then pbPreview.Image.Dispose()
            pbPreview.Image = loadimg
        Catch

        End Try

    End Sub


    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        generateSheet(txtColumnCount.Value, False)

    End Sub

    ''' <summary>
    ''' Settings are saved before the question is asked, so they are written even when closing is
    ''' cancelled. Yes saves the layout, No closes without saving, and Cancel keeps the form open.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        saveSettings()

        Dim result As Integer
        result = MsgBox("Do you want to save your layout?", vbYesNoCancel, "Sprite Sheet producer")
        If result = MsgBoxResult.Yes Then
            saveProject()
        End If

        If result = MsgBoxResult.Cancel Then
            e.Cancel = True
            Exit Sub
        End If

    End Sub


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        evalForm.lblAppName.Text = "Sprite Sheet Producer"
        evalForm.purchaseUrl = "http://www.vendor.example/products/sprite-sheet-producer"
        evalForm.encryptionKey = "YOUR_ENCRYPTION_KEY"
        evalForm.appPartIdent = "SS"

        ' Whether evalForm is shown as a modal dialog depends on the result of checkSerialNumber,
        ' and that happens before settings load.
        Dim Valid As Boolean = evalForm.checkSerialNumber

        If Valid = False Then
            evalForm.ShowDialog()
        End If

        ' Settings load before any command-line layout, so values from the layout replace those
        ' from the settings.
        loadSettings()

        If My.Application.CommandLineArgs.Count <> 0 Then
            ' The first argument is taken as a layout file path.
            loadProject(My.Application.CommandLineArgs(0))
        End If

        ' This leaves about 220 pixels for the second panel of SplitContainer2 and fixes the first
        ' splitter at 200.
        SplitContainer2.SplitterDistance = (SplitContainer2.Width - 220)
        SplitContainer1.SplitterDistance = 200

    End Sub

    Private Sub Form1_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        ' A minimized window, or one narrower than the panel, leaves no room for the split, so the
        ' splitters stay where they are.
        If SplitContainer2.Width - 220 < SplitContainer2.Panel1MinSize Then Exit Sub
        ' Same layout as in Form1_Load, kept while the window is resized.
        SplitContainer2.SplitterDistance = (SplitContainer2.Width - 220)
        SplitContainer1.SplitterDistance = 200

    End Sub


    ''' <summary>
    ''' The five value handlers below also fire when applySheetValues or generateSheet sets a value,
    ''' so they can rebuild during a load.
    ''' </summary>
    Private Sub txtSpriteWidth_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpriteWidth.ValueChanged
        If chkUpdateAuto.Checked Then
            generateSheet(txtColumnCount.Value, False)
        End If
    End Sub

    Private Sub txtSpriteHeight_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtSpriteHeight.ValueChanged
        If chkUpdateAuto.Checked Then
            generateSheet(txtColumnCount.Value, False)
        End If
    End Sub

    Private Sub txtColumnCount_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtColumnCount.ValueChanged
        If chkUpdateAuto.Checked Then
            generateSheet(txtColumnCount.Value, False)
        End If
    End Sub

    Private Sub txtYOffset_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtYOffset.ValueChanged
        If chkUpdateAuto.Checked Then
            generateSheet(txtColumnCount.Value, False)
        End If
    End Sub

    Private Sub ToolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton1.Click
        addimages()
    End Sub

    Private Sub btnExportSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExportSheet.Click
        exportSheet()
    End Sub

    Private Sub ToolStripButton3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton3.Click
        exportSheet()
    End Sub

    ''' <summary>
    ''' Saves bufferImage in the format named by the file extension, retrying while the user asks
    ''' to.
    ''' </summary>
    Public Sub exportSheet()
        SaveFileDialog1.Filter = "PNG Image (*.png)|*.png|JPG Image (*.jpg)|*.jpg|BMP Image (*.bmp)|*.bmp"
        ' RestoreDirectory puts the process's current folder back after the dialog closes.
        SaveFileDialog1.RestoreDirectory = True
        If saveDir <> "" Then
            SaveFileDialog1.InitialDirectory = IO.Path.GetDirectoryName(saveDir)
        End If
        Dim ext As String
        If SaveFileDialog1.ShowDialog = DialogResult.OK Then
            ' This holds the last exported file path; its folder is the next starting location.
            saveDir = SaveFileDialog1.FileName
            ' This takes the last four characters, lowercased, so "C:\out\Sheet.PNG" gives ".png".
            ' A name such as "sheet.jpeg" gives "jpeg", which matches none of the formats and gets
            ' the unsupported message.
            ext = LCase(Mid$(saveDir, Len(saveDir) - 3))

            ' The loop ends when a save succeeds, when the extension is unsupported, or when the
            ' user declines a retry.
            While (1 = 1)
                Try
                    If ext = ".png" Then
                        bufferImage.Save(saveDir, System.Drawing.Imaging.ImageFormat.Png)
                        MsgBox("PNG Sprite Sheet saved.", vbOKOnly, "Sprite Sheet Producer")
                        Exit While
                    End If
                    If ext = ".jpg" Then
                        bufferImage.Save(saveDir, System.Drawing.Imaging.ImageFormat.Jpeg)
                        MsgBox("JPG Sprite Sheet saved.", vbOKOnly, "Sprite Sheet Producer")

                        Exit While
                    End If
                    If ext = ".bmp" Then
                        bufferImage.Save(saveDir, System.Drawing.Imaging.ImageFormat.Bmp)
                        MsgBox("BMP Sprite Sheet saved.", vbOKOnly, "Sprite Sheet Producer")

                        Exit While
                    End If
                    MsgBox("Unsupported file type. Please use .png, .jpg or .bmp.", vbOKOnly, "Sprite Sheet Producer")
                    Exit While
                Catch
                    Dim res As Integer = MsgBox("Cannot Save Sprite Sheet. Is the file already open in another application? Retry Export?", vbYesNo, "Sprite Sheet Producer")
                    If res = vbNo Then Exit While
                End Try

            End While

        End If
    End Sub

    Private Sub ExportSpriteSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExportSpriteSheetToolStripMenuItem.Click
        exportSheet()
    End Sub

    Private Sub AddImagesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AddImagesToolStripMenuItem.Click
        addimages()
    End Sub

    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        ' Application.Exit still raises FormClosing, where settings are saved again and the layout
        ' question is shown.
        saveSettings()
        Application.Exit()
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        frmAbout.Show()
    End Sub

    ''' <summary>
    ''' Saves to the open layout file, or asks for one when none is open.
    ''' </summary>
    Private Sub ToolStripButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton2.Click, SaveSpriteSheetLayoutToolStripMenuItem.Click
        saveProject()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Dim itm As ListViewItem
        For Each itm In lstFileList.SelectedItems
            lstFileList.Items.Remove(itm)
        Next
    End Sub

    ''' <summary>
    ''' The save prompt appears only when currentLayout names a file. The rebuild then runs on the
    ''' empty list, which resets the sheet and its labels.
    ''' </summary>
    Private Sub NewSpriteSheetLayoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewSpriteSheetLayoutToolStripMenuItem.Click
        If currentLayout <> "" Then
            Dim result As Integer
            result = MsgBox("Do you want to save your current layout first?", vbYesNoCancel, "Sprite Sheet Producer")
            If result = MsgBoxResult.Yes Then
                saveProject()
            End If

            If result = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        lstFileList.Items.Clear()
        currentLayout = ""

        generateSheet(txtColumnCount.Value, False)

    End Sub

    Private Sub SaveSpriteSheetLayoutAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveSpriteSheetLayoutAsToolStripMenuItem.Click
        ' Clearing currentLayout makes saveProject ask for a file name. If that dialog is
        ' cancelled, no layout stays open.
        currentLayout = ""
        saveProject()
    End Sub

    Private Sub btnRebuildSheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRebuildSheet.Click
        generateSheet(txtColumnCount.Value, False)

    End Sub

    Private Sub HelpToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem1.Click
        Process.Start("http://www.vendor.example/sprite-sheet-producer/guide")

    End Sub

    Private Sub txtXOffset_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtXOffset.ValueChanged
        If chkUpdateAuto.Checked Then
            generateSheet(txtColumnCount.Value, False)
        End If

    End Sub

    Private Sub btnMoveUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUp.Click
        MoveListViewItem(lstFileList)
        ' The sheet is rebuilt after every move, whatever chkUpdateAuto says.
        generateSheet(txtColumnCount.Value, False)
    End Sub

    ''' <summary>
    ''' Swaps the Text and Tag of the first selected entry with its neighbour instead of moving the
    ''' item objects. The selection then follows the image, so repeated clicks keep moving the same
    ''' one. The first entry moving up and the last moving down do nothing.
    ''' </summary>
    Private Sub MoveListViewItem(ByRef lv As ListView, Optional ByVal moveUp As Boolean = True)
        Dim nIndex As Integer

        If lstFileList.SelectedItems.Count = 0 Then Exit Sub

        nIndex = lstFileList.SelectedItems(0).Index

        Dim swapText As String
        Dim swapTag As String
        If moveUp Then

            If nIndex = 0 Then Exit Sub

            swapText = lstFileList.Items(nIndex - 1).Text
            swapTag = lstFileList.Items(nIndex - 1).Tag
            lstFileList.Items(nIndex - 1).Text = lstFileList.Items(nIndex).Text
            lstFileList.Items(nIndex - 1).Tag = lstFileList.Items(nIndex).Tag

            lstFileList.Items(nIndex).Text = swapText
            lstFileList.Items(nIndex).Tag = swapTag

            lstFileList.SelectedItems.Clear()
            lstFileList.Items(nIndex - 1).Selected = True

            lstFileList.Refresh()
            lstFileList.Focus()
        Else
            If nIndex = lstFileList.Items.Count - 1 Then Exit Sub

            swapText = lstFileList.Items(nIndex + 1).Text
            swapTag = lstFileList.Items(nIndex + 1).Tag
            lstFileList.Items(nIndex + 1).Text = lstFileList.Items(nIndex).Text
            lstFileList.Items(nIndex + 1).Tag = lstFileList.Items(nIndex).Tag
            lstFileList.Items(nIndex).Text = swapText
            lstFileList.Items(nIndex).Tag = swapTag

            lstFileList.SelectedItems.Clear()
            lstFileList.Items(nIndex + 1).Selected = True

            lstFileList.Refresh()
            lstFileList.Focus()
        End If
    End Sub

    Private Sub btnMoveDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDown.Click
        MoveListViewItem(lstFileList, False)
        generateSheet(txtColumnCount.Value, False)

    End Sub

    ''' <summary>
    ''' The list is cleared and currentLayout reset before the open dialog appears, so a cancelled
    ''' dialog leaves the list empty.
    ''' </summary>
    Private Sub tblOpenSpriteSheetLayout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tblOpenSpriteSheetLayout.Click
        If currentLayout <> "" Then
            Dim result As Integer
            result = MsgBox("Do you want to save your current layout first?", vbYesNoCancel, "Sprite Sheet Producer")
            If result = MsgBoxResult.Yes Then
                saveProject()
            End If

            If result = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        lstFileList.Items.Clear()
        currentLayout = ""
        loadProject("")

    End Sub

    ''' <summary>
    ''' Does the same as tblOpenSpriteSheetLayout_Click, for the menu item.
    ''' </summary>
    Private Sub OpenSpriteSheetLayoutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenSpriteSheetLayoutToolStripMenuItem.Click
        If currentLayout <> "" Then
            Dim result As Integer
            result = MsgBox("Do you want to save your current layout first?", vbYesNoCancel, "Sprite Sheet Producer")
            If result = MsgBoxResult.Yes Then
                saveProject()
            End If

            If result = MsgBoxResult.Cancel Then
                Exit Sub
            End If
        End If

        lstFileList.Items.Clear()
        currentLayout = ""
        loadProject("")
    End Sub

    ''' <summary>
    ''' Lays the listed images into cells of Sprite Width x Sprite Height, columns cells to a row.
    ''' Each image keeps its own size, moved by the offsets and clipped to its cell. When firstAdd
    ''' is set, the cells first take the size of the first image.
    ''' </summary>
    Public Sub generateSheet(ByVal columns As Integer, ByVal firstAdd As Boolean)
        Dim cnt As Integer = lstFileList.Items.Count

        ' An empty list clears the sheet and labels here, because a Bitmap of zero width cannot be
        ' created.
        If cnt = 0 Then
            bufferImage = Nothing
            pbSheet.Image = Nothing
            lblSpriteCount.Text = "0"
            lblSheetWidth.Text = "0"
            lblSheetHeight.Text = "0"
            Exit Sub
        End If

        If firstAdd Then
            Try
                Using first As New Bitmap(lstFileList.Items(0).Tag.ToString)
                    ' NumericUpDown.Value throws outside Minimum and Maximum, so the image size is
                    ' clamped to that range. Setting Value fires the ValueChanged handlers, which
                    ' rebuild on their own first when auto update is on.
                    txtSpriteWidth.Value = Math.Min(Math.Max(first.Width, txtSpriteWidth.Minimum), txtSpriteWidth.Maximum)
                    txtSpriteHeight.Value = Math.Min(Math.Max(first.Height, txtSpriteHeight.Minimum), txtSpriteHeight.Maximum)
                End Using
            Catch
                ' An unreadable first file leaves the sprite size as it is.
            End Try
        End If

        Dim w As Integer = txtSpriteWidth.Value
        Dim h As Integer = txtSpriteHeight.Value
        ' Width is min(columns, count) cells and height is the row count rounded up. For 5 images,
        ' 3 columns and 32x48 cells, that gives 3*32 = 96 wide and (5+2)\3 = 2 rows, so 96 high.
        Dim sheet As New Bitmap(Math.Min(columns, cnt) * w, ((cnt + columns - 1) \ columns) * h)

        Using g As Graphics = Graphics.FromImage(sheet)
            ' The new Bitmap has an alpha channel, so empty cells and clipped areas stay
            ' transparent.
            g.Clear(Color.Transparent)
            For i As Integer = 0 To cnt - 1
                ' Entries fill rows left to right. With 3 columns, index 4 lands in column 1, row
                ' 1, at (32, 48) for 32x48 cells.
                Dim cell As New Rectangle((i Mod columns) * w, (i \ columns) * h, w, h)
                Try
                    Using img As New Bitmap(lstFileList.Items(i).Tag.ToString)
                        ' The clip keeps a large or offset image from drawing into neighbouring
                        ' cells, because images are drawn at their own size and never scaled.
                        g.SetClip(cell)
                        g.DrawImage(img, New Rectangle(cell.X + txtXOffset.Value, cell.Y + txtYOffset.Value, img.Width, img.Height))
                    End Using
                Catch
                    ' A file that can no longer be read leaves its cell empty.
                End Try
            Next
        End Using

        bufferImage = sheet
        ' The preview and exportSheet both use this same bitmap.
        pbSheet.Image = bufferImage
        lblSpriteCount.Text = cnt
        lblSheetWidth.Text = sheet.Width
        lblSheetHeight.Text = sheet.Height
    End Sub

    ' Sprite Width, Sprite Height, Column Count, X Offset and Y Offset, one a line: the start of
    ' both a layout and the settings.
    Private Function sheetValues() As List(Of String)
        ' The Decimal values become strings here, and applySheetValues converts them back in the
        ' same order.
        Return New List(Of String) From {txtSpriteWidth.Value, txtSpriteHeight.Value, txtColumnCount.Value, txtXOffset.Value, txtYOffset.Value}
    End Function

    ''' <summary>
    ''' Expects at least five lines in sheetValues order. Text that is not a number, or a value
    ''' outside a control's range, throws. A throw during loadProject is caught and reported there.
    ''' </summary>
    Private Sub applySheetValues(ByVal lines() As String)
        txtSpriteWidth.Value = lines(0)
        txtSpriteHeight.Value = lines(1)
        txtColumnCount.Value = lines(2)
        txtXOffset.Value = lines(3)
        txtYOffset.Value = lines(4)
    End Sub

    ''' <summary>
    ''' Writes the layout to currentLayout, asking for a file first when there is none: the five
    ''' sheet values, then the full path of each list entry in list order.
    ''' </summary>
    Public Sub saveProject()
        If currentLayout = "" Then
            SaveFileDialog1.Filter = layoutFilter
            If SaveFileDialog1.ShowDialog <> DialogResult.OK Then Exit Sub
            currentLayout = SaveFileDialog1.FileName
        End If

        ' A layout file holds five numbers and then one path per line, for example 32, 48, 3, 0,
        ' 0, C:\art\walk1.png.
        Dim lines As List(Of String) = sheetValues()
        For Each itm As ListViewItem In lstFileList.Items
            lines.Add(itm.Tag)
        Next
        ' WriteAllLines replaces any existing file at that path.
        IO.File.WriteAllLines(currentLayout, lines)
    End Sub

    ''' <summary>
    ''' Opens a layout written by saveProject, asking for a file when path is "".
    ''' </summary>
    Public Sub loadProject(ByVal path As String)
        If path = "" Then
            OpenFileDialog1.Filter = layoutFilter
            If OpenFileDialog1.ShowDialog <> DialogResult.OK Then Exit Sub
            path = OpenFileDialog1.FileName
        End If

        Try
            Dim lines() As String = IO.File.ReadAllLines(path)
            applySheetValues(lines)

            lstFileList.Items.Clear()
            ' Lines after the first five are image paths, and each list entry shows its file name
            ' the same way addimages does.
            For i As Integer = 5 To lines.Length - 1
                lstFileList.Items.Add(Mid$(lines(i), InStrRev(lines(i), IO.Path.DirectorySeparatorChar) + 1)).Tag = lines(i)
            Next

            ' currentLayout changes only after the whole file has been read, so a failed open
            ' leaves it as it was.
            currentLayout = path
            ' The sheet is rebuilt even when auto update is off.
            generateSheet(txtColumnCount.Value, False)
        Catch
            MsgBox("Cannot open the sprite sheet layout " & path & ".", vbOKOnly, "Sprite Sheet Producer")
        End Try
    End Sub

    ' The settings panel and the last image and export paths, kept in appDataPath.
    Public Sub saveSettings()
        Dim lines As List(Of String) = sheetValues()
        lines.AddRange({chkUpdateAuto.Checked, loadDir, saveDir})
        IO.File.WriteAllLines(IO.Path.Combine(appDataPath, "settings.txt"), lines)
    End Sub

    Public Sub loadSettings()
        Dim file As String = IO.Path.Combine(appDataPath, "settings.txt")
        ' On a first run there is no file, and the designer's values stay.
        If Not IO.File.Exists(file) Then Exit Sub

        Dim lines() As String = IO.File.ReadAllLines(file)
        applySheetValues(lines)
        ' These indices match the order written by saveSettings.
        chkUpdateAuto.Checked = lines(5)
        loadDir = lines(6)
        saveDir = lines(7)
    End Sub
End Class
