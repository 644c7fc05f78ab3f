<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditStation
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
        Me.lblStationIP = New System.Windows.Forms.Label
        Me.mskStationIP = New System.Windows.Forms.MaskedTextBox
        Me.txtStationName = New System.Windows.Forms.TextBox
        Me.lblStationName = New System.Windows.Forms.Label
        Me.cmdSave = New System.Windows.Forms.Button
        Me.cmdCancel = New System.Windows.Forms.Button
        Me.lblFrequencies = New System.Windows.Forms.Label
        Me.lstFrequencies = New System.Windows.Forms.ListBox
        Me.txtAddFrequency = New System.Windows.Forms.TextBox
        Me.cmdAddFrequency = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblStationIP
        '
        Me.lblStationIP.AutoSize = True
        Me.lblStationIP.Location = New System.Drawing.Point(12, 35)
        Me.lblStationIP.Name = "lblStationIP"
        Me.lblStationIP.Size = New System.Drawing.Size(56, 13)
        Me.lblStationIP.TabIndex = 8
        Me.lblStationIP.Text = "Station IP:"
        '
        'mskStationIP
        '
        Me.mskStationIP.Location = New System.Drawing.Point(92, 32)
        Me.mskStationIP.Mask = "000.000.000.000"
        Me.mskStationIP.Name = "mskStationIP"
        Me.mskStationIP.RejectInputOnFirstFailure = True
        Me.mskStationIP.Size = New System.Drawing.Size(100, 20)
        Me.mskStationIP.TabIndex = 7
        '
        'txtStationName
        '
        Me.txtStationName.Location = New System.Drawing.Point(92, 6)
        Me.txtStationName.Name = "txtStationName"
        Me.txtStationName.Size = New System.Drawing.Size(100, 20)
        Me.txtStationName.TabIndex = 6
        '
        'lblStationName
        '
        Me.lblStationName.AutoSize = True
        Me.lblStationName.Location = New System.Drawing.Point(12, 9)
        Me.lblStationName.Name = "lblStationName"
        Me.lblStationName.Size = New System.Drawing.Size(74, 13)
        Me.lblStationName.TabIndex = 5
        Me.lblStationName.Text = "Station Name:"
        '
        'cmdSave
        '
        Me.cmdSave.Location = New System.Drawing.Point(12, 174)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Size = New System.Drawing.Size(75, 23)
        Me.cmdSave.TabIndex = 9
        Me.cmdSave.Text = "&Save"
        Me.cmdSave.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(117, 174)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 10
        Me.cmdCancel.Text = "&Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'lblFrequencies
        '
        Me.lblFrequencies.AutoSize = True
        Me.lblFrequencies.Location = New System.Drawing.Point(12, 60)
        Me.lblFrequencies.Name = "lblFrequencies"
        Me.lblFrequencies.Size = New System.Drawing.Size(68, 13)
        Me.lblFrequencies.TabIndex = 11
        Me.lblFrequencies.Text = "Frequencies:"
        '
        'lstFrequencies
        '
        Me.lstFrequencies.FormattingEnabled = True
        Me.lstFrequencies.Location = New System.Drawing.Point(12, 76)
        Me.lstFrequencies.Name = "lstFrequencies"
        Me.lstFrequencies.Size = New System.Drawing.Size(180, 69)
        Me.lstFrequencies.TabIndex = 12
        '
        'txtAddFrequency
        '
        Me.txtAddFrequency.Location = New System.Drawing.Point(12, 148)
        Me.txtAddFrequency.Name = "txtAddFrequency"
        Me.txtAddFrequency.Size = New System.Drawing.Size(139, 20)
        Me.txtAddFrequency.TabIndex = 13
        '
        'cmdAddFrequency
        '
        Me.cmdAddFrequency.Location = New System.Drawing.Point(157, 148)
        Me.cmdAddFrequency.Name = "cmdAddFrequency"
        Me.cmdAddFrequency.Size = New System.Drawing.Size(37, 20)
        Me.cmdAddFrequency.TabIndex = 14
        Me.cmdAddFrequency.Text = "Add"
        Me.cmdAddFrequency.UseVisualStyleBackColor = True
        '
        'frmEditStation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(206, 209)
        Me.Controls.Add(Me.cmdAddFrequency)
        Me.Controls.Add(Me.txtAddFrequency)
        Me.Controls.Add(Me.lstFrequencies)
        Me.Controls.Add(Me.lblFrequencies)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdSave)
        Me.Controls.Add(Me.lblStationIP)
        Me.Controls.Add(Me.mskStationIP)
        Me.Controls.Add(Me.txtStationName)
        Me.Controls.Add(Me.lblStationName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmEditStation"
        Me.Text = "Edit Station"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStationIP As System.Windows.Forms.Label
    Friend WithEvents mskStationIP As System.Windows.Forms.MaskedTextBox
    Friend WithEvents txtStationName As System.Windows.Forms.TextBox
    Friend WithEvents lblStationName As System.Windows.Forms.Label
    Friend WithEvents cmdSave As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents lblFrequencies As System.Windows.Forms.Label
    Friend WithEvents lstFrequencies As System.Windows.Forms.ListBox
    Friend WithEvents txtAddFrequency As System.Windows.Forms.TextBox
    Friend WithEvents cmdAddFrequency As System.Windows.Forms.Button
End Class
