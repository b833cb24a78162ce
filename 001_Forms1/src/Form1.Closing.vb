Imports System
Imports System.IO.Ports
Imports VideoLabBasic
Imports VideoLab
Imports VideoLabBasicVCL
Imports VideoLabVCL
Imports AudioLabBasic
Imports AudioLabBasicVCL
Imports SignalLabBasic
Imports SignalLabBasicVCL
Imports PlotLabBasic
Imports PlotLabBasicVCL
Imports Microsoft
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs while the window is closing. The value left in e.Cancel decides whether the close goes
    ''' ahead.
    ''' </summary>
    Private Sub Form1_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Button2 (No) is the default, so pressing Enter at this prompt keeps the program open
        ' instead of exiting.
        ' Only a No answer cancels the close. Any other result lets it proceed.
        If MessageBox.Show("Are you sure you wish to exit the program?", "WARNING", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button2) = System.Windows.Forms.DialogResult.No Then           'Stops the exit
            e.Cancel = True
        Else
            ' Cancel is cleared explicitly so the close continues even if it was set to True
            ' before this handler ran.
            e.Cancel = False    'Allows the exit

        End If
    End Sub
End Class
