''' <summary>
''' Each button sets the shared watashi value, 0 for Button1 and 1 for Button2, then shows Form2's
''' default instance.
''' </summary>
Public Class Form1

    ''' <summary>
    ''' Shared, so it can be read as Form1.watashi without a Form1 instance, and it keeps the last
    ''' clicked button's value.
    ''' </summary>
    Public Shared watashi As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        watashi = 0
        Form2.Show()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        watashi = 1
        Form2.Show()
    End Sub
End Class
