' Lets the user drag the form with the left mouse button: MouseDown stores the cursor's offset
' from the form's corner, and MouseMove keeps that offset while moving the form.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Захват_X = MousePosition.X - Me.Location.X
        Захват_Y = MousePosition.Y - Me.Location.Y
    End Sub

    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            newPoint = MousePosition
            ' Subtracting the stored offset keeps the grabbed spot under the cursor; for example,
            ' cursor X 500 with Захват_X 40 puts the form at X 460.
            newPoint.X = newPoint.X - Захват_X
            newPoint.Y = newPoint.Y - Захват_Y
            Me.Location = newPoint
        End If
    End Sub

End Class
