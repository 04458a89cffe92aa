' Each test drives the program's own forms under an X display: clickForm's default instance,
' shown as the program shows it, real clicks from xdotool, and drawingForm opened by Draw.
Public Class JobTests
    ''' <summary>
    ''' Reading a form from My.Forms creates its default instance when there is none. Setting it to
    ''' Nothing disposes it, so each test starts on fresh forms.
    ''' </summary>
    Private Shared ReadOnly Forms As clickArt.My.MyProject.MyForms = clickArt.My.MyProject.Forms

    ''' <summary>
    ''' Keeps the test thread, which owns the forms, handling messages in 10 ms steps. This lets
    ''' synthetic input and repaints arrive before the asserts read the forms.
    ''' </summary>
    Private Shared Sub Pump(milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    ' Runs xdotool once for each line of arguments, in turn, while job runs (a modal dialog pumps
    ' the messages meanwhile) and the messages are pumped here.
    Private Shared Sub Xdo(job As Action, ParamArray commands As String())
        ' xdotool runs on a worker thread because the test thread must keep handling messages.
        ' Each command waits for the one before it to exit.
        Dim xdotool = Task.Run(Sub()
                                   For Each args In commands
                                       Process.Start("xdotool", args).WaitForExit()
                                   Next
                               End Sub)
        ' job is Nothing when called from Draw. When job opens a modal dialog, Invoke returns only
        ' after xdotool's keys have closed that dialog.
        job?.Invoke()
        Do Until xdotool.IsCompleted
            Pump(50)
        Loop
        ' The last synthetic events are still queued when xdotool exits, so messages are pumped a
        ' little longer.
        Pump(300)
    End Sub

    ' Clicks on clickForm at client points (x, y, X button), then presses Draw.
    Private Shared Function Draw(c As clickArt.clickForm, ParamArray clicks As Integer()()) As clickArt.drawingForm
        ' xdotool moves in screen coordinates. With the client origin at (10, 40), the click {100,
        ' 110, 1} becomes "mousemove 110 150 click 1", where buttons 1, 2 and 3 are left, middle
        ' and right.
        Dim origin As Point = c.PointToScreen(Point.Empty)
        Xdo(Nothing, clicks.Select(Function(k) $"mousemove {origin.X + k(0)} {origin.Y + k(1)} click {k(2)}").ToArray())
        c.drawBtn.PerformClick()
        Pump(300)
        Return Forms.drawingForm
    End Function

    ' Shows clickForm as the program does, runs the job, then closes both forms.
    Private Shared Sub WithForms(job As Action(Of clickArt.clickForm))
        Try
            Forms.clickForm.Show()
            Pump(300)
            job(Forms.clickForm)
        Finally
            ' Disposing both default instances resets the counts, the table and the drawing
            ' window, even when an assert has failed.
            Forms.drawingForm = Nothing
            Forms.clickForm = Nothing
        End Try
    End Sub

    <Fact>
    Public Sub ClicksAreStoredAndCountedPerButton()
        WithForms(Sub(c)
                      Draw(c, {100, 110, 1}, {120, 130, 2}, {140, 150, 3}, {160, 170, 1})
                      Assert.Equal({2, 1, 1}, {c.LeftClicks, c.MiddleClicks, c.RightClicks})
                      Dim rows = c.clicksTable.Tables("click").Rows.Cast(Of DataRow)
                      ' ItemArray follows the column order X, Y, B, and rows keep the click order.
                      Assert.Equal("100 110 L,120 130 M,140 150 R,160 170 L", String.Join(",", rows.Select(Function(r) String.Join(" ", r.ItemArray))))
                  End Sub)
    End Sub

    <Fact>
    Public Sub DrawShowsEachClickAsADotInItsColourAndTheCountsInTheKey()
        WithForms(Sub(c)
                      Dim d = Draw(c, {200, 200, 1}, {300, 250, 2}, {400, 300, 3})
                      Using bm As New Bitmap(d.drawPanel.Width, d.drawPanel.Height)
                          d.drawPanel.DrawToBitmap(bm, New Rectangle(Point.Empty, bm.Size))
                          ' A dot for a click at (200, 200) is expected to cover (205, 205). The
                          ' point (398, 298), just above and left of the right click, must keep
                          ' the background.
                          Assert.Equal(c.LeftColor.ToArgb, bm.GetPixel(205, 205).ToArgb)
                          Assert.Equal(c.MiddleColor.ToArgb, bm.GetPixel(305, 255).ToArgb)
                          Assert.Equal(c.RightColor.ToArgb, bm.GetPixel(405, 305).ToArgb)
                          Assert.Equal(d.drawPanel.BackColor.ToArgb, bm.GetPixel(398, 298).ToArgb)
                      End Using
                      Assert.Equal({"Left Clicks: 1", "Middle Clicks: 1", "Right Clicks: 1"}, {d.LeftClicksLbl.Text, d.MiddleClicksLbl.Text, d.RightClicksLbl.Text})
                      ' Closing disposes the drawingForm default instance, so pressing Draw again
                      ' must show a new one.
                      d.Close()
                      c.drawBtn.PerformClick()
                      Assert.True(Forms.drawingForm.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub ShowKeyHidesAndShowsTheKey()
        WithForms(Sub(c)
                      Dim d = Draw(c)
                      d.ShowKeyCheck.Checked = False
                      Assert.False(d.KeyPanel.Visible)
                      d.ShowKeyCheck.Checked = True
                      Assert.True(d.KeyPanel.Visible)
                  End Sub)
    End Sub

    <Fact>
    Public Sub SaveImageWritesAPngAndCancelWritesNone()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".png")
        WithForms(Sub(c)
                      Dim d = Draw(c, {50, 60, 1})
                      ' "sleep 2" gives the dialog time to open. Escape cancels it, so no file may
                      ' exist.
                      Xdo(AddressOf d.saveImgBtn.PerformClick, "sleep 2 key Escape")
                      Assert.False(IO.File.Exists(d.SaveFileDialog1.FileName))
                      ' ctrl+a selects the file name box so typing replaces it, and Return
                      ' confirms the save.
                      Xdo(AddressOf d.saveImgBtn.PerformClick, "sleep 2 key ctrl+a type " & path, "key Return")
                      Using png As Image = Image.FromFile(path)
                          Assert.Equal(Imaging.ImageFormat.Png, png.RawFormat)
                          ' The click at (50, 60) is expected to put its colour at (55, 65) in the
                          ' saved image.
                          Assert.Equal(c.LeftColor.ToArgb, CType(png, Bitmap).GetPixel(55, 65).ToArgb)
                      End Using
                  End Sub)
        IO.File.Delete(path)
    End Sub

    <Fact>
    Public Sub LoadBGSetsThePictureAsThePanelsBackground()
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".png")
        ' An 8 by 8 picture with one orange pixel at (3, 3) shows that this picture is the one
        ' loaded.
        Using bm As New Bitmap(8, 8)
            bm.SetPixel(3, 3, Color.Orange)
            bm.Save(path, Imaging.ImageFormat.Png)
        End Using
        WithForms(Sub(c)
                      Dim d = Draw(c)
                      Xdo(AddressOf d.openImgBtn.PerformClick, "sleep 2 key ctrl+a type " & path, "key Return")
                      Assert.Equal(Color.Orange.ToArgb, CType(d.drawPanel.BackgroundImage, Bitmap).GetPixel(3, 3).ToArgb)
                  End Sub)
        IO.File.Delete(path)
    End Sub
End Class
