<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSetup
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
    Me.lblStationName = New System.Windows.Forms.Label()
    Me.txtStationName = New System.Windows.Forms.TextBox()
    Me.mskStationIP = New System.Windows.Forms.MaskedTextBox()
    Me.lblStationIP = New System.Windows.Forms.Label()
    Me.cmdAddStation = New System.Windows.Forms.Button()
    Me.lstStations = New System.Windows.Forms.ListBox()
    Me.cmdEdit = New System.Windows.Forms.Button()
    Me.cmdRemove = New System.Windows.Forms.Button()
    Me.SuspendLayout()
    '
    'lblStationName
    '
    Me.lblStationName.AutoSize = True
    Me.lblStationName.Location = New System.Drawing.Point(12, 9)
    Me.lblStationName.Name = "lblStationName"
    Me.lblStationName.Size = New System.Drawing.Size(74, 13)
    Me.lblStationName.TabIndex = 0
    Me.lblStationName.Text = "Station Name:"
    '
    'txtStationName
    '
    Me.txtStationName.Location = New System.Drawing.Point(92, 6)
    Me.txtStationName.Name = "txtStationName"
    Me.txtStationName.Size = New System.Drawing.Size(100, 20)
    Me.txtStationName.TabIndex = 1
    '
    'mskStationIP
    '
    Me.mskStationIP.Location = New System.Drawing.Point(92, 32)
    Me.mskStationIP.Mask = "000.000.000.000"
    Me.mskStationIP.Name = "mskStationIP"
    Me.mskStationIP.RejectInputOnFirstFailure = True
    Me.mskStationIP.Size = New System.Drawing.Size(100, 20)
    Me.mskStationIP.TabIndex = 2
    '
    'lblStationIP
    '
    Me.lblStationIP.AutoSize = True
    Me.lblStationIP.Location = New System.Drawing.Point(12, 35)
    Me.lblStationIP.Name = "lblStationIP"
    Me.lblStationIP.Size = New System.Drawing.Size(56, 13)
    Me.lblStationIP.TabIndex = 3
    Me.lblStationIP.Text = "Station IP:"
    '
    'cmdAddStation
    '
    Me.cmdAddStation.Location = New System.Drawing.Point(117, 58)
    Me.cmdAddStation.Name = "cmdAddStation"
    Me.cmdAddStation.Size = New System.Drawing.Size(75, 23)
    Me.cmdAddStation.TabIndex = 4
    Me.cmdAddStation.Text = "Add"
    Me.cmdAddStation.UseVisualStyleBackColor = True
    '
    'lstStations
    '
    Me.lstStations.FormattingEnabled = True
    Me.lstStations.Location = New System.Drawing.Point(12, 87)
    Me.lstStations.Name = "lstStations"
    Me.lstStations.Size = New System.Drawing.Size(250, 329)
    Me.lstStations.TabIndex = 5
    '
    'cmdEdit
    '
    Me.cmdEdit.Location = New System.Drawing.Point(268, 87)
    Me.cmdEdit.Name = "cmdEdit"
    Me.cmdEdit.Size = New System.Drawing.Size(75, 23)
    Me.cmdEdit.TabIndex = 6
    Me.cmdEdit.Text = "Edit"
    Me.cmdEdit.UseVisualStyleBackColor = True
    '
    'cmdRemove
    '
    Me.cmdRemove.Location = New System.Drawing.Point(268, 116)
    Me.cmdRemove.Name = "cmdRemove"
    Me.cmdRemove.Size = New System.Drawing.Size(75, 23)
    Me.cmdRemove.TabIndex = 7
    Me.cmdRemove.Text = "Remove"
    Me.cmdRemove.UseVisualStyleBackColor = True
    '
    'frmSetup
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.ClientSize = New System.Drawing.Size(352, 429)
    Me.Controls.Add(Me.cmdRemove)
    Me.Controls.Add(Me.cmdEdit)
    Me.Controls.Add(Me.lstStations)
    Me.Controls.Add(Me.cmdAddStation)
    Me.Controls.Add(Me.lblStationIP)
    Me.Controls.Add(Me.mskStationIP)
    Me.Controls.Add(Me.txtStationName)
    Me.Controls.Add(Me.lblStationName)
    Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
    Me.Name = "frmSetup"
    Me.Text = "Server Settings"
    Me.TopMost = True
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents lblStationName As System.Windows.Forms.Label
  Friend WithEvents txtStationName As System.Windows.Forms.TextBox
  Friend WithEvents mskStationIP As System.Windows.Forms.MaskedTextBox
  Friend WithEvents lblStationIP As System.Windows.Forms.Label
  Friend WithEvents cmdAddStation As System.Windows.Forms.Button
  Friend WithEvents lstStations As System.Windows.Forms.ListBox
  Friend WithEvents cmdEdit As System.Windows.Forms.Button
  Friend WithEvents cmdRemove As System.Windows.Forms.Button
End Class
