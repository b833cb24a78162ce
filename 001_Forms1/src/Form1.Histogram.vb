' Shows or hides the histogram preview window when its check box changes, first feeding the
' histogram from the output of ChangeRate1.
Imports System.Drawing.Imaging
Imports Ixvotix.AudioLab
Imports Ixvotix.VideoLab
Imports Ixvotix.SignalLab
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private Sub Histogram_Check_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Histogram_Check.CheckedChanged
        If Histogram_Check.Checked Then
            ' This runs on every check, before the window is shown, and hiding does not disconnect
            ' the pin.
            Preview2.Histogram1.InputPin.Connect(Me.ChangeRate1.OutputPin)
            Preview2.Show()
        Else
            Preview2.Hide()
        End If
    End Sub

End Class
