''' <summary>
''' Unchecks Form1's histogram checkbox whenever this preview window closes.
''' </summary>
Public Class Preview2

    Private Sub Preview2_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Closed

        Form1.Histogram_Check.Checked = False

    End Sub
End Class
