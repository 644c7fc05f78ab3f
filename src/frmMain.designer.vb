<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Me.lblServerIP = New System.Windows.Forms.Label()
        Me.cmdSchedule = New System.Windows.Forms.Button()
        Me.mskTime = New System.Windows.Forms.MaskedTextBox()
        Me.lblTime = New System.Windows.Forms.Label()
        Me.txtCallsign = New System.Windows.Forms.TextBox()
        Me.lblCallsign = New System.Windows.Forms.Label()
        Me.lblFrequency = New System.Windows.Forms.Label()
        Me.lblStation = New System.Windows.Forms.Label()
        Me.cmbStation = New System.Windows.Forms.ComboBox()
        Me.lblNewSked = New System.Windows.Forms.Label()
        Me.cmdStart = New System.Windows.Forms.Button()
        Me.cmdSetup = New System.Windows.Forms.Button()
        Me.lblSkedDate = New System.Windows.Forms.Label()
        Me.cmbSkedDate = New System.Windows.Forms.ComboBox()
        Me.cmbFrequency = New System.Windows.Forms.ComboBox()
        Me.mskDuration = New System.Windows.Forms.MaskedTextBox()
        Me.lblDuration = New System.Windows.Forms.Label()
        Me.tblSkeds = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cmdUp = New System.Windows.Forms.Button()
        Me.cmdDown = New System.Windows.Forms.Button()
        Me.tblSkeds.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblServerIP
        '
        Me.lblServerIP.AutoSize = True
        Me.lblServerIP.Location = New System.Drawing.Point(174, 10)
        Me.lblServerIP.Name = "lblServerIP"
        Me.lblServerIP.Size = New System.Drawing.Size(97, 13)
        Me.lblServerIP.TabIndex = 15
        Me.lblServerIP.Text = "Server IP: Uknown"
        '
        'cmdSchedule
        '
        Me.cmdSchedule.Location = New System.Drawing.Point(613, 194)
        Me.cmdSchedule.Name = "cmdSchedule"
        Me.cmdSchedule.Size = New System.Drawing.Size(75, 23)
        Me.cmdSchedule.TabIndex = 9
        Me.cmdSchedule.Text = "Schedule"
        Me.cmdSchedule.UseVisualStyleBackColor = True
        '
        'mskTime
        '
        Me.mskTime.Location = New System.Drawing.Point(567, 143)
        Me.mskTime.Mask = "90:00"
        Me.mskTime.Name = "mskTime"
        Me.mskTime.Size = New System.Drawing.Size(121, 20)
        Me.mskTime.TabIndex = 7
        Me.mskTime.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblTime
        '
        Me.lblTime.AutoSize = True
        Me.lblTime.Location = New System.Drawing.Point(497, 146)
        Me.lblTime.Name = "lblTime"
        Me.lblTime.Size = New System.Drawing.Size(64, 13)
        Me.lblTime.TabIndex = 26
        Me.lblTime.Text = "Time (UTC):"
        '
        'txtCallsign
        '
        Me.txtCallsign.Location = New System.Drawing.Point(567, 90)
        Me.txtCallsign.Name = "txtCallsign"
        Me.txtCallsign.Size = New System.Drawing.Size(121, 20)
        Me.txtCallsign.TabIndex = 5
        '
        'lblCallsign
        '
        Me.lblCallsign.AutoSize = True
        Me.lblCallsign.Location = New System.Drawing.Point(497, 93)
        Me.lblCallsign.Name = "lblCallsign"
        Me.lblCallsign.Size = New System.Drawing.Size(46, 13)
        Me.lblCallsign.TabIndex = 24
        Me.lblCallsign.Text = "Callsign:"
        '
        'lblFrequency
        '
        Me.lblFrequency.AutoSize = True
        Me.lblFrequency.Location = New System.Drawing.Point(497, 66)
        Me.lblFrequency.Name = "lblFrequency"
        Me.lblFrequency.Size = New System.Drawing.Size(60, 13)
        Me.lblFrequency.TabIndex = 22
        Me.lblFrequency.Text = "Frequency:"
        '
        'lblStation
        '
        Me.lblStation.AutoSize = True
        Me.lblStation.Location = New System.Drawing.Point(497, 40)
        Me.lblStation.Name = "lblStation"
        Me.lblStation.Size = New System.Drawing.Size(43, 13)
        Me.lblStation.TabIndex = 21
        Me.lblStation.Text = "Station:"
        '
        'cmbStation
        '
        Me.cmbStation.FormattingEnabled = True
        Me.cmbStation.Location = New System.Drawing.Point(567, 37)
        Me.cmbStation.Name = "cmbStation"
        Me.cmbStation.Size = New System.Drawing.Size(121, 21)
        Me.cmbStation.TabIndex = 3
        '
        'lblNewSked
        '
        Me.lblNewSked.AutoSize = True
        Me.lblNewSked.Location = New System.Drawing.Point(497, 12)
        Me.lblNewSked.Name = "lblNewSked"
        Me.lblNewSked.Size = New System.Drawing.Size(60, 13)
        Me.lblNewSked.TabIndex = 19
        Me.lblNewSked.Text = "New Sked:"
        '
        'cmdStart
        '
        Me.cmdStart.Location = New System.Drawing.Point(12, 5)
        Me.cmdStart.Name = "cmdStart"
        Me.cmdStart.Size = New System.Drawing.Size(75, 23)
        Me.cmdStart.TabIndex = 0
        Me.cmdStart.TabStop = False
        Me.cmdStart.Text = "Start Server"
        Me.cmdStart.UseVisualStyleBackColor = True
        '
        'cmdSetup
        '
        Me.cmdSetup.Location = New System.Drawing.Point(93, 5)
        Me.cmdSetup.Name = "cmdSetup"
        Me.cmdSetup.Size = New System.Drawing.Size(75, 23)
        Me.cmdSetup.TabIndex = 1
        Me.cmdSetup.TabStop = False
        Me.cmdSetup.Text = "Setup"
        Me.cmdSetup.UseVisualStyleBackColor = True
        '
        'lblSkedDate
        '
        Me.lblSkedDate.AutoSize = True
        Me.lblSkedDate.Location = New System.Drawing.Point(497, 119)
        Me.lblSkedDate.Name = "lblSkedDate"
        Me.lblSkedDate.Size = New System.Drawing.Size(29, 13)
        Me.lblSkedDate.TabIndex = 31
        Me.lblSkedDate.Text = "Day:"
        '
        'cmbSkedDate
        '
        Me.cmbSkedDate.FormattingEnabled = True
        Me.cmbSkedDate.Items.AddRange(New Object() {"Saturday", "Sunday", "Monday"})
        Me.cmbSkedDate.Location = New System.Drawing.Point(567, 116)
        Me.cmbSkedDate.Name = "cmbSkedDate"
        Me.cmbSkedDate.Size = New System.Drawing.Size(121, 21)
        Me.cmbSkedDate.TabIndex = 6
        Me.cmbSkedDate.Text = "Saturday"
        '
        'cmbFrequency
        '
        Me.cmbFrequency.FormattingEnabled = True
        Me.cmbFrequency.Location = New System.Drawing.Point(567, 63)
        Me.cmbFrequency.Name = "cmbFrequency"
        Me.cmbFrequency.Size = New System.Drawing.Size(121, 21)
        Me.cmbFrequency.TabIndex = 4
        '
        'mskDuration
        '
        Me.mskDuration.InsertKeyMode = System.Windows.Forms.InsertKeyMode.Overwrite
        Me.mskDuration.Location = New System.Drawing.Point(567, 169)
        Me.mskDuration.Mask = "99 minutes"
        Me.mskDuration.Name = "mskDuration"
        Me.mskDuration.Size = New System.Drawing.Size(121, 20)
        Me.mskDuration.TabIndex = 8
        Me.mskDuration.Text = "05"
        Me.mskDuration.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblDuration
        '
        Me.lblDuration.AutoSize = True
        Me.lblDuration.Location = New System.Drawing.Point(497, 172)
        Me.lblDuration.Name = "lblDuration"
        Me.lblDuration.Size = New System.Drawing.Size(50, 13)
        Me.lblDuration.TabIndex = 35
        Me.lblDuration.Text = "Duration:"
        '
        'tblSkeds
        '
        Me.tblSkeds.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.tblSkeds.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tblSkeds.ColumnCount = 6
        Me.tblSkeds.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.tblSkeds.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 82.0!))
        Me.tblSkeds.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 99.0!))
        Me.tblSkeds.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 97.0!))
        Me.tblSkeds.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 44.0!))
        Me.tblSkeds.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 80.0!))
        Me.tblSkeds.Controls.Add(Me.Label6, 5, 0)
        Me.tblSkeds.Controls.Add(Me.Label5, 4, 0)
        Me.tblSkeds.Controls.Add(Me.Label1, 0, 0)
        Me.tblSkeds.Controls.Add(Me.Label2, 1, 0)
        Me.tblSkeds.Controls.Add(Me.Label3, 2, 0)
        Me.tblSkeds.Controls.Add(Me.Label4, 3, 0)
        Me.tblSkeds.Location = New System.Drawing.Point(9, 43)
        Me.tblSkeds.Name = "tblSkeds"
        Me.tblSkeds.RowCount = 15
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblSkeds.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tblSkeds.Size = New System.Drawing.Size(482, 391)
        Me.tblSkeds.TabIndex = 36
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.SystemColors.Control
        Me.Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(407, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(74, 25)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "Delete"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(362, 1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(38, 25)
        Me.Label5.TabIndex = 37
        Me.Label5.Text = "Edit"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(4, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 25)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Day"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(81, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 25)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Time"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(164, 1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(93, 25)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Frequency"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(264, 1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 25)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Callsign"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cmdUp
        '
        Me.cmdUp.Location = New System.Drawing.Point(494, 233)
        Me.cmdUp.Name = "cmdUp"
        Me.cmdUp.Size = New System.Drawing.Size(32, 97)
        Me.cmdUp.TabIndex = 37
        Me.cmdUp.TabStop = False
        Me.cmdUp.Text = "/\"
        Me.cmdUp.UseVisualStyleBackColor = True
        '
        'cmdDown
        '
        Me.cmdDown.Location = New System.Drawing.Point(494, 336)
        Me.cmdDown.Name = "cmdDown"
        Me.cmdDown.Size = New System.Drawing.Size(32, 97)
        Me.cmdDown.TabIndex = 38
        Me.cmdDown.TabStop = False
        Me.cmdDown.Text = "\/"
        Me.cmdDown.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(695, 446)
        Me.Controls.Add(Me.cmdDown)
        Me.Controls.Add(Me.cmdUp)
        Me.Controls.Add(Me.tblSkeds)
        Me.Controls.Add(Me.lblDuration)
        Me.Controls.Add(Me.mskDuration)
        Me.Controls.Add(Me.cmbFrequency)
        Me.Controls.Add(Me.cmbSkedDate)
        Me.Controls.Add(Me.lblSkedDate)
        Me.Controls.Add(Me.cmdSetup)
        Me.Controls.Add(Me.cmdSchedule)
        Me.Controls.Add(Me.mskTime)
        Me.Controls.Add(Me.lblTime)
        Me.Controls.Add(Me.txtCallsign)
        Me.Controls.Add(Me.lblCallsign)
        Me.Controls.Add(Me.lblFrequency)
        Me.Controls.Add(Me.lblStation)
        Me.Controls.Add(Me.cmbStation)
        Me.Controls.Add(Me.lblNewSked)
        Me.Controls.Add(Me.cmdStart)
        Me.Controls.Add(Me.lblServerIP)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "HamScheduler - Server - "
        Me.tblSkeds.ResumeLayout(False)
        Me.tblSkeds.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblServerIP As System.Windows.Forms.Label
    Friend WithEvents cmdSchedule As System.Windows.Forms.Button
    Friend WithEvents mskTime As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblTime As System.Windows.Forms.Label
    Friend WithEvents txtCallsign As System.Windows.Forms.TextBox
    Friend WithEvents lblCallsign As System.Windows.Forms.Label
    Friend WithEvents lblFrequency As System.Windows.Forms.Label
    Friend WithEvents lblStation As System.Windows.Forms.Label
    Friend WithEvents cmbStation As System.Windows.Forms.ComboBox
    Friend WithEvents lblNewSked As System.Windows.Forms.Label
    Friend WithEvents cmdStart As System.Windows.Forms.Button
    Friend WithEvents cmdSetup As System.Windows.Forms.Button
    Friend WithEvents lblSkedDate As System.Windows.Forms.Label
    Friend WithEvents cmbSkedDate As System.Windows.Forms.ComboBox
    Friend WithEvents cmbFrequency As System.Windows.Forms.ComboBox
    Friend WithEvents mskDuration As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblDuration As System.Windows.Forms.Label
    Friend WithEvents tblSkeds As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cmdUp As System.Windows.Forms.Button
    Friend WithEvents cmdDown As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label

End Class
