''' <summary>
''' Draws the clicks recorded in clickForm's "click" table as 10-pixel dots, one colour per mouse
''' button, on a panel sized to clickForm's ScreenX by ScreenY. The form holds no click data of its
''' own: Load and each Paint read clickForm's colours, table and click counts as they stand at that
''' moment. The user can save the panel as a PNG, load a stretched background picture, and show or
''' hide the key panel.
''' </summary>
Public Class drawingForm
    Private Sub drawingForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(clickForm.ScreenX, clickForm.ScreenY)
        drawPanel.Size = New Size(clickForm.ScreenX, clickForm.ScreenY)

        LeftClicksLbl.ForeColor = clickForm.LeftColor
        MiddleClicksLbl.ForeColor = clickForm.MiddleColor
        RightClicksLbl.ForeColor = clickForm.RightColor

    End Sub

    Private Sub drawPanel_Paint(sender As Object, e As PaintEventArgs) Handles drawPanel.Paint
        ' Columns are found by name on every paint, so their order in the table doesn't matter.
        Dim xColumn As Integer = clickForm.clicksTable.Tables("click").Columns.IndexOf("X")
        Dim yColumn As Integer = clickForm.clicksTable.Tables("click").Columns.IndexOf("Y")
        Dim buttonColumn As Integer = clickForm.clicksTable.Tables("click").Columns.IndexOf("B")

        Dim leftBrush As New SolidBrush(clickForm.LeftColor)
        Dim middleBrush As New SolidBrush(clickForm.MiddleColor)
        Dim rightBrush As New SolidBrush(clickForm.RightColor)
        ' X and Y are the dot's top-left corner, so a click at (100, 50) fills the box from 100 to
        ' 110 across and 50 to 60 down; rows with any other button code draw nothing.
        For Each row As DataRow In clickForm.clicksTable.Tables("click").Rows
            If row(buttonColumn) = "L" Then
                e.Graphics.FillEllipse(leftBrush, row(xColumn), row(yColumn), 10, 10)
            ElseIf row(buttonColumn) = "M" Then
                e.Graphics.FillEllipse(middleBrush, row(xColumn), row(yColumn), 10, 10)
            ElseIf row(buttonColumn) = "R" Then
                e.Graphics.FillEllipse(rightBrush, row(xColumn), row(yColumn), 10, 10)
            End If
        Next
        ' The brushes are created on every paint, so they are disposed here once the loop ends.
        leftBrush.Dispose()
        middleBrush.Dispose()
        rightBrush.Dispose()

        ' The counts are refreshed on every repaint, so they follow clickForm's current values.
        LeftClicksLbl.Text = "Left Clicks: " & clickForm.LeftClicks
        MiddleClicksLbl.Text = "Middle Clicks: " & clickForm.MiddleClicks
        RightClicksLbl.Text = "Right Clicks: " & clickForm.RightClicks

    End Sub

    ' Save button. http://www.daniweb.com/software-development/vbnet/threads/145797/save-form-as-an-image
    Private Sub saveImgBtn_Click(sender As Object, e As EventArgs) Handles saveImgBtn.Click

        'To avoid the ugliness of the button in making the "screenshot" image below
        saveImgBtn.Visible = False
        openImgBtn.Visible = False
        ShowKeyCheck.Visible = False

        'Set a Bitmap to hold the screenshot
        Dim screenshot As Bitmap = GetControlScreenshot(drawPanel)

        'Make the buttons reappear
        saveImgBtn.Visible = True
        openImgBtn.Visible = True
        ShowKeyCheck.Visible = True


        'Save the file
        SaveFileDialog1.AddExtension = True
        SaveFileDialog1.DefaultExt = ".png"
        SaveFileDialog1.FileName = "clicks"
        SaveFileDialog1.Filter = "Portable Network Graphics|*.png|All Files|*.*"
        If SaveFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            screenshot.Save(SaveFileDialog1.FileName, System.Drawing.Imaging.ImageFormat.Png)
        End If
        ' The bitmap is disposed whether the dialog was confirmed or cancelled.
        screenshot.Dispose()
    End Sub

    ' Open (and resize) a picture
    Private Sub openImgBtn_Click(sender As Object, e As EventArgs) Handles openImgBtn.Click
        ' The layout is set even if the dialog is then cancelled.
        drawPanel.BackgroundImageLayout = ImageLayout.Stretch 'Change this to change how the image is scaled

        'Show a Form Dialog (OK, Cancel)
        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            ' The old image is disposed only after the panel points at the new one; on the first
            ' open there is none, and ?. skips it.
            Dim oldImage As Image = drawPanel.BackgroundImage
            drawPanel.BackgroundImage = Image.FromFile(OpenFileDialog1.FileName)
            oldImage?.Dispose()
        End If
    End Sub

    'Take a screenshot (from a control) for saving
    Private Function GetControlScreenshot(ByVal control As Control) As Bitmap
        ' The caller owns the returned bitmap and must dispose it.
        Dim bm As New Bitmap(control.Width, control.Height)
        control.DrawToBitmap(bm, New Rectangle(control.Location, control.Size))
        Return bm
    End Function

    Private Sub ShowKeyCheck_CheckedChanged(sender As Object, e As EventArgs) Handles ShowKeyCheck.CheckedChanged
        ' The key panel's visibility follows the checkbox.
        If ShowKeyCheck.Checked Then
            KeyPanel.Visible = True
        Else
            KeyPanel.Visible = False
        End If
    End Sub
End Class
