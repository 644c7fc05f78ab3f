Option Explicit On
Option Strict On

Imports System.Windows.Forms

''' <summary>
''' Holds 84 grid controls for 14 visible rows in six columns. The list index of each control equals
''' its Tag, so column c, row r sits at index c*14 + r.
''' </summary>
Public Class DispArray
    Inherits CollectionBase
    ' A DispArray consists of a set of textboxes for the columns to avoid interference
    ' with the date headers etc.
    ' Note that these are all read-only as they are seperately updated
    ' Each text box is given a tag value to identify it from the others
    ' Where we have a complex entity that the user needs to change, we use a picture box
    ' as this supports a text, image and tooltips
    ' Note that that textboxes that hold detailed codes will also need to keep a more
    ' user friendly tag, perhaps in the tooltips property
    Private ReadOnly HostForm As Form
    Private ReadOnly HostTable As TableLayoutPanel
        
    ''' <summary>
    ''' Controls are added one column at a time. That loop order fixes the index ranges that Item
    ''' and the click handlers rely on.
    ''' </summary>
    Sub New(ByVal host_form As Form, ByVal host_table As TableLayoutPanel)
        HostForm = host_form
        HostTable = host_table
        ' setup the collection elements
        ' each record will take up one tile
        ' Columns:
        ' 0 - S Day (text)
        ' 1 - S Time (masked text)
        ' 2 - S Freq (text)
        ' 3 - S Callsign (text)
        ' 4 - Edit button
        ' 5 - Delete button
        Dim txtbox As TextBox
        For i As Integer = 0 To 13
            txtbox = New TextBox
            List.Add(txtbox)       ' add to collection
            HostForm.Controls.Add(txtbox)       ' add to form
            ' Rows start at 1, leaving table row 0 free for the headers.
            HostTable.Controls.Add(txtbox, 0, i + 1)   ' add to table
            txtbox.Dock = System.Windows.Forms.DockStyle.Fill
            txtbox.ReadOnly = True
            txtbox.TextAlign = HorizontalAlignment.Center
            txtbox.BackColor = Color.White
            txtbox.Tag = i
            txtbox.TabStop = False
        Next
        Dim skedTimeBox As MaskedTextBox
        For i As Integer = 0 To 13
            skedTimeBox = New MaskedTextBox
            List.Add(skedTimeBox)       ' add to collection
            HostForm.Controls.Add(skedTimeBox)       ' add to form
            HostTable.Controls.Add(skedTimeBox, 1, i + 1)   ' add to table
            skedTimeBox.Dock = DockStyle.Fill
            skedTimeBox.ReadOnly = True
            skedTimeBox.TextAlign = HorizontalAlignment.Center
            skedTimeBox.BackColor = Color.White
            ' With ExcludePromptAndLiterals, Text holds only the digits, so a range shown as 08:00
            ' - 10:00 reads back as "08001000".
            skedTimeBox.Mask = "##:## - ##:##"
            skedTimeBox.TextMaskFormat = MaskFormat.ExcludePromptAndLiterals
            skedTimeBox.Tag = i + 14
            skedTimeBox.TabStop = False
        Next
        For i As Integer = 0 To 13
            txtbox = New TextBox
            List.Add(txtbox)       ' add to collection
            HostForm.Controls.Add(txtbox)       ' add to form
            HostTable.Controls.Add(txtbox, 2, i + 1)   ' add to table
            txtbox.Dock = DockStyle.Fill
            txtbox.ReadOnly = True
            txtbox.TextAlign = HorizontalAlignment.Center
            txtbox.BackColor = Color.White
            txtbox.Tag = (i + 28)
            txtbox.TabStop = False
        Next
        For i As Integer = 0 To 13
            txtbox = New TextBox
            List.Add(txtbox)       ' add to collection
            HostForm.Controls.Add(txtbox)       ' add to form
            HostTable.Controls.Add(txtbox, 3, i + 1)   ' add to table
            txtbox.Dock = DockStyle.Fill
            txtbox.ReadOnly = True
            txtbox.TextAlign = HorizontalAlignment.Center
            txtbox.BackColor = Color.White
            txtbox.Tag = (i + 42)
            txtbox.TabStop = False
        Next
        Dim e_button As Button
        For i As Integer = 0 To 13
            e_button = New Button
            List.Add(e_button)       ' add to collection
            HostForm.Controls.Add(e_button)       ' add to form
            HostTable.Controls.Add(e_button, 4, i + 1)   ' add to table
            e_button.Dock = DockStyle.Fill
            e_button.Tag = i + 56
            ' All 14 edit buttons share this handler, which tells them apart by Tag.
            AddHandler e_button.Click, AddressOf EditButtonClick
            e_button.TabStop = False
        Next
        Dim d_button As Button
        For i As Integer = 0 To 13
            d_button = New Button
            List.Add(d_button)       ' add to collection
            HostForm.Controls.Add(d_button)       ' add to form
            HostTable.Controls.Add(d_button, 5, i + 1)   ' add to table
            d_button.Dock = DockStyle.Fill
            d_button.Tag = i + 70
            AddHandler d_button.Click, AddressOf DeleteButtonClick
            d_button.TabStop = False
        Next

    End Sub

    ''' <summary>
    ''' Returns the control cast by its index range. Any index outside 0 to 83 yields the Integer -1
    ''' rather than Nothing, so callers must check the type.
    ''' </summary>
    Default Public ReadOnly Property Item(ByVal Index As Integer) As Object
        ' quick access by number
        Get
            Select Case Index
                Case 0 To 13
                    Return CType(List.Item(Index), TextBox)
                Case 14 To 27
                    Return CType(List.Item(Index), MaskedTextBox)
                Case 28 To 55
                    Return CType(List.Item(Index), TextBox)
                Case 56 To 83
                    Return CType(List.Item(Index), Button)
                Case Else
                    Return -1
            End Select
        End Get

    End Property
    ''' <summary>
    ''' Maps an edit button's Tag (56 to 69) to its visible row, then to a position in the station's
    ''' sked list.
    ''' </summary>
    Public Sub EditButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim buttonTag As Integer = CType(CType(sender, Button).Tag, Integer)
        Dim stationIndex As Integer
        Dim skedIndex As Integer
        ' Adding displayPosition turns the visible row into a list index, e.g. tag 58 with
        ' displayPosition 10 gives sked 12.
        skedIndex = buttonTag - 56 + frmMain.displayPosition
        ' The station comes from the main form's current selection, not from the row. A result of
        ' -1 means no match, and a row with no sked behind it opens no dialog either.
        stationIndex = frmMain.Server.FindStation(frmMain.cmbStation.Text)
        If stationIndex > -1 AndAlso skedIndex < frmMain.Server.Stations(stationIndex).Skeds.Length Then
            ' Both indices must be set before Show, because the dialog's Load handler reads them
            ' to fill its fields. An open dialog is closed first, so that Load fills it anew.
            frmEditSked.Close()
            frmEditSked.stationIndex = stationIndex
            frmEditSked.skedIndex = skedIndex
            frmEditSked.Show()
        End If
    End Sub
    Public Sub DeleteButtonClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim buttonTag As Integer = CType(CType(sender, Button).Tag, Integer)
        Dim stationIndex As Integer
        Dim skedIndex As Integer
        ' Delete buttons carry tags 70 to 83, so tag 70 is visible row 0.
        skedIndex = buttonTag - 70 + frmMain.displayPosition
        stationIndex = frmMain.Server.FindStation(frmMain.cmbStation.Text)
        ' A row with no sked behind it deletes nothing.
        If stationIndex > -1 AndAlso skedIndex < frmMain.Server.Stations(stationIndex).Skeds.Length Then
            frmMain.Server.Stations(stationIndex).RemoveSked(skedIndex)
        End If
        ' The grid is redrawn even when no station matched.
        frmMain.Render()
    End Sub
End Class
