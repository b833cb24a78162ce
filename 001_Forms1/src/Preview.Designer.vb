<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Preview
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
    Me.components = New System.ComponentModel.Container()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Preview))
    Dim sourcepin1 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
    Dim graph1 As Ixvotix.AudioLab.DSGraph = New Ixvotix.AudioLab.DSGraph()
    Dim sinkpin1 As OpenWire.Proxy.SinkPin = New OpenWire.Proxy.SinkPin()
    Dim sourcepin2 As OpenWire.Proxy.SourcePin = New OpenWire.Proxy.SourcePin()
    Dim aspectratio1 As Ixvotix.VideoLab.AspectRatio = New Ixvotix.VideoLab.AspectRatio()
    Me.DsImageDisplay1 = New Ixvotix.VideoLab.DSImageDisplay(Me.components)
    CType(Me.DsImageDisplay1, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'DsImageDisplay1
    '
    Me.DsImageDisplay1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom)  _
                Or System.Windows.Forms.AnchorStyles.Left)  _
                Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    aspectratio1.Height = CType(3, UInteger)
    aspectratio1.Width = CType(4, UInteger)
    Me.DsImageDisplay1.AspectRatio = aspectratio1
    Me.DsImageDisplay1.BackColor = System.Drawing.SystemColors.Control
    sourcepin1.ConnectionData = CType(resources.GetObject("SourcePin1.ConnectionData"), OpenWire.PinConnections)
    graph1.GraphPin = sourcepin1
    Me.DsImageDisplay1.Graph = graph1
    sinkpin1.ConnectionData = CType(resources.GetObject("SinkPin1.ConnectionData"), OpenWire.PinConnections)
    Me.DsImageDisplay1.InputPin = sinkpin1
    Me.DsImageDisplay1.InternalData = CType(resources.GetObject("DsImageDisplay1.InternalData"), Vcl.VclBinaryData)
    Me.DsImageDisplay1.Location = New System.Drawing.Point(0, 0)
    Me.DsImageDisplay1.MaximumSize = New System.Drawing.Size(1600, 1600)
    Me.DsImageDisplay1.Name = "DsImageDisplay1"
    Me.DsImageDisplay1.Proportional = False
    Me.DsImageDisplay1.Size = New System.Drawing.Size(720, 480)
    Me.DsImageDisplay1.Stretch = True
    Me.DsImageDisplay1.TabIndex = 0
    Me.DsImageDisplay1.Text = "DsImageDisplay1"
    sourcepin2.ConnectionData = CType(resources.GetObject("SourcePin2.ConnectionData"), OpenWire.PinConnections)
    Me.DsImageDisplay1.UserControlOutputPin = sourcepin2
    Me.DsImageDisplay1.Visible = True
    '
    'Preview
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
    Me.BackColor = System.Drawing.SystemColors.Control
    Me.ClientSize = New System.Drawing.Size(720, 480)
    Me.Controls.Add(Me.DsImageDisplay1)
    Me.MaximumSize = New System.Drawing.Size(1600, 1200)
    Me.Name = "Preview"
    Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
    Me.Text = "Preview"
    CType(Me.DsImageDisplay1, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub
  Friend WithEvents DsImageDisplay1 As Ixvotix.VideoLab.DSImageDisplay
End Class
