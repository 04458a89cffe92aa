''' <summary>
''' Records each mouse press on the form as a per-button count and as a row in the "click" table,
''' then opens drawingForm when Draw is pressed. Load sizes the client area to the primary screen
''' and creates the table, so clicks can be stored only after the form has loaded. A button other
''' than left, middle or right adds a row but no count.
''' </summary>
Public Class clickForm
    ' The recorded screen size: drawingForm sizes its panel to it.
    Public ScreenX As Integer = Screen.PrimaryScreen.Bounds.Width
    Public ScreenY As Integer = Screen.PrimaryScreen.Bounds.Height

    Public LeftColor As Color = Color.Red
    Public MiddleColor As Color = Color.Green
    Public RightColor As Color = Color.Blue

    Public LeftClicks As Integer
    Public MiddleClicks As Integer
    Public RightClicks As Integer

    ' Table "click": one row a click, its X, Y and button (B: L, M or R).
    Public clicksTable As New DataSet

    Private Sub clickForm_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.ClientSize = New Size(ScreenX, ScreenY)
        With clicksTable.Tables.Add("click").Columns
            .Add("X", GetType(Integer))
            .Add("Y", GetType(Integer))
            .Add("B", GetType(String))
        End With
    End Sub

    Private Sub clickForm_MouseDown(sender As Object, e As MouseEventArgs) Handles MyBase.MouseDown
        Select Case e.Button
            Case MouseButtons.Left
                LeftClicks += 1
            Case MouseButtons.Middle
                MiddleClicks += 1
            Case MouseButtons.Right
                RightClicks += 1
        End Select
        ' The button is stored as the first letter of its enum name, so Left, Middle and Right
        ' become "L", "M" and "R", and XButton1 becomes "X".
        clicksTable.Tables("click").Rows.Add(e.X, e.Y, e.Button.ToString.Substring(0, 1))
    End Sub

    Private Sub drawBtn_Click(sender As Object, e As EventArgs) Handles drawBtn.Click
        drawingForm.Show()
    End Sub
End Class
