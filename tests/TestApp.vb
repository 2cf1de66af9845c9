<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts Form1 as the program does and answers the modal windows it opens, as a user would.
''' </summary>
Friend Module TestApp

    ''' <summary>
    ''' Starts Form1 with its settings in appData and args as the command line. The evaluation
    ''' dialog is answered by going on evaluating, then the windows Form1_Load opens by steps.
    ''' </summary>
    Function Start(ByVal appData As String, ByVal args() As String, ParamArray steps() As Action(Of Form)) As Form1
        Return Launch(appData, args, {Press("Continue Evaluation")}.Concat(steps).ToArray)
    End Function

    ''' <summary>As Start, with a step for the evaluation dialog too.</summary>
    Function Launch(ByVal appData As String, ByVal args() As String, ParamArray steps() As Action(Of Form)) As Form1
        GetType(ApplicationServices.ConsoleApplicationBase).GetProperty("InternalCommandLine", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).SetValue(Global.SpriteSheet_Producer.My.Application, New ObjectModel.ReadOnlyCollection(Of String)(args))
        Dim f As New Form1 With {.appDataPath = appData}
        Dim seen As List(Of String) = Answer(AddressOf f.Show, steps)
        Assert.Equal("Evaluation Version", seen(0))
        Return f
    End Function

    ''' <summary>
    ''' Runs act while each modal window it opens is answered by the next step, and returns the
    ''' captions of those windows. A window with no step left is closed and listed as "unexpected".
    ''' </summary>
    Function Answer(ByVal act As Action, ParamArray steps() As Action(Of Form)) As List(Of String)
        Dim todo As New Queue(Of Action(Of Form))(steps)
        Dim seen As New List(Of String)
        Dim ticks As New Dictionary(Of Form, Integer)
        Using tmr As New Timer With {.Interval = 100}
            AddHandler tmr.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).Where(Function(w) w.Modal AndAlso w.Visible).ToList()
                        ticks(f) = If(ticks.ContainsKey(f), ticks(f), 0) + 1
                        ' A file dialog makes thumbnails on a thread of its own, and Mono deadlocks
                        ' when the dialog closes before they are done.
                        If ticks(f) <> If(f.Controls.OfType(Of ListView).Any, 10, 2) Then Continue For
                        If todo.Count = 0 Then
                            seen.Add("unexpected: " & f.Text)
                            f.BeginInvoke(New Action(AddressOf f.Close))
                        Else
                            seen.Add(f.Text)
                            f.BeginInvoke(todo.Dequeue(), f)
                        End If
                    Next
                End Sub
            tmr.Start()
            act()
        End Using
        Application.DoEvents()
        Assert.Empty(todo)
        Return seen
    End Function

    ''' <summary>Clicks the window's button that shows text.</summary>
    Function Press(ByVal text As String) As Action(Of Form)
        Return Sub(f) f.Controls.OfType(Of Button).First(Function(b) b.Text = text).PerformClick()
    End Function

    ''' <summary>Selects the named files in a file dialog's list, then presses its button.</summary>
    Function Choose(ByVal button As String, ParamArray names() As String) As Action(Of Form)
        Return Sub(f)
                   For Each itm As ListViewItem In f.Controls.OfType(Of ListView).First.Items
                       itm.Selected = names.Contains(itm.Text)
                   Next
                   Press(button)(f)
               End Sub
    End Function

    Function ThreeImages() As Dictionary(Of String, Color)
        Return New Dictionary(Of String, Color) From {{"a.png", Color.Red}, {"b.png", Color.Lime}, {"c.png", Color.Blue}}
    End Function

    Function Names(ByVal f As Form1) As String()
        Return f.lstFileList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray
    End Function

    ''' <summary>Sprite Width, Sprite Height, Column Count, X Offset and Y Offset.</summary>
    Function Values(ByVal f As Form1) As Decimal()
        Return {f.txtSpriteWidth.Value, f.txtSpriteHeight.Value, f.txtColumnCount.Value, f.txtXOffset.Value, f.txtYOffset.Value}
    End Function

    Function NewFolder() As String
        Return IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "ssp-" & Guid.NewGuid.ToString("N"))).FullName
    End Function

    Function MakeImage(ByVal folder As String, ByVal name As String, ByVal w As Integer, ByVal h As Integer, ByVal c As Color) As String
        Dim path As String = IO.Path.Combine(folder, name)
        Using b As New Bitmap(w, h)
            Using g As Graphics = Graphics.FromImage(b)
                g.Clear(c)
            End Using
            b.Save(path, Imaging.ImageFormat.Png)
        End Using
        Return path
    End Function

    ''' <summary>
    ''' Starts Form1 and adds the named 8x8 images, made in a new folder, through Add Images one
    ''' at a time, since the file dialog gives several in the folder's own order.
    ''' </summary>
    Function StartWithImages(ByVal images As Dictionary(Of String, Color)) As Form1
        Dim folder As String = NewFolder()
        Dim f As Form1 = Start(NewFolder(), {})
        For Each kv In images
            f.loadDir = MakeImage(folder, kv.Key, 8, 8, kv.Value)
            Answer(AddressOf f.Button1.PerformClick, Choose("Open", kv.Key))
        Next
        Return f
    End Function

    ''' <summary>Closes a form without the closing prompt.</summary>
    Sub Quit(ByVal f As Form)
        Assert.Empty(Answer(AddressOf f.Dispose))
    End Sub

    ''' <summary>The sheet's pixel colour, as an ARGB value (0 where it is transparent).</summary>
    Function Pixel(ByVal f As Form1, ByVal x As Integer, ByVal y As Integer) As Integer
        Dim c As Color = f.bufferImage.GetPixel(x, y)
        Return If(c.A = 0, 0, c.ToArgb)
    End Function

End Module
