Option Strict Off
Option Explicit On


Friend Class frmSettings
	Inherits System.Windows.Forms.Form

    Dim savedbaud As Integer
    Dim savedparity As IO.Ports.Parity
    Dim savedport As Integer

    Private Sub butCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butCancel.Click

        'Cancel change settings and leave as they were
        'Set back option to options stored in setting data storage variables.
        commsport = savedport
        commsbaud = savedbaud
        commsparity = savedparity

        optCommsSerial.Checked = False
        optCommsNetwork.Checked = False
        If commsmode = portcon.NETWORK Then
            optCommsNetwork.Checked = True
        Else
            optCommsSerial.Checked = True
        End If

        Me.Close()

    End Sub
	
	Private Sub butOk_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butOk.Click
		'Confirm setup options
		If optCommsSerial.Checked Then
			' Only the mode and the headings option are stored here. Address edits change
			' ipaddresses at once, and Cancel does not undo them.
			commsmode = portcon.SERIAL
		Else
			commsmode = portcon.NETWORK
		End If
		
		'Store copy headings option
		copyheadings = chkCopyHeadings.Checked
		
		'Tidy up and close form
		
		Me.Close()

    End Sub

    Private Sub butSerial_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles butSerial.Click
        ' The dialog is modal, so the labels refresh only after it closes.
        frmSerial.ShowDialog()
        ShowSerialConfig()
    End Sub

    Private Sub frmSettings_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        'Store original serial communications
        savedport = commsport
        savedbaud = commsbaud
        savedparity = commsparity

        optCommsSerial.Checked = False
        optCommsNetwork.Checked = False
        If commsmode = portcon.SERIAL Then
            optCommsSerial.Checked = True
        Else
            optCommsNetwork.Checked = True
        End If

        'Update the IP address text boxes
        updateIPAddresses()

        ' Any nonzero value ticks the box.
        chkCopyHeadings.Checked = (copyheadings <> 0)

        'Show the config options parity, speed etc.
        ShowSerialConfig()
        EnableCommsControls(commsmode)
    End Sub

    Public Sub ShowSerialConfig()
        ' For example, port "2" at 9600 baud with no parity shows " COM2:" and " 9600, 8 Bit NP".
        ' Any other parity shows 7 Bit EP.
        labPort.Text = " COM" & LTrim(commsport) & ":"
        labConfig.Text = " " & commsbaud.ToString & ","
        If commsparity = IO.Ports.Parity.None Then
            labConfig.Text = labConfig.Text + " 8 Bit NP"
        Else
            labConfig.Text = labConfig.Text + " 7 Bit EP"
        End If
    End Sub

    Private Sub optCommsNetwork_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optCommsNetwork.CheckedChanged
        ' Only the button that becomes checked acts, so each switch updates the controls once.
        If eventSender.Checked Then EnableCommsControls(portcon.NETWORK)
    End Sub

    Private Sub optCommsSerial_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles optCommsSerial.CheckedChanged
        If eventSender.Checked Then EnableCommsControls(portcon.SERIAL)
    End Sub

    Public Sub EnableCommsControls(ByVal mode As Short)
        labPortCaption.Enabled = (mode = portcon.SERIAL)
        labConfigCaption.Enabled = (mode = portcon.SERIAL)
        labPort.Enabled = (mode = portcon.SERIAL)
        labConfig.Enabled = (mode = portcon.SERIAL)
        butSerial.Enabled = (mode = portcon.SERIAL)
        labIPAddress.Enabled = (mode = portcon.NETWORK)
        txtIPAddress.Enabled = (mode = portcon.NETWORK)
    End Sub

    Private Sub butAddIPAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butAddIPAddress.Click
        ' Pre: none
        ' Post: a new IP address is added to the current IP address list

        Dim temp As String

        ' Once 100 addresses are used, clicking Add does nothing and shows no message.
        If noOfIPAddressesUsed() < NOOFINSTRMAX Then
            ' Get the new address
            temp = InputBox("Enter IP address of instrument.")

            ' If a non-empty string is returned then add the new address to the array
            If temp <> "" Then
                ' The new address goes into the first slot after those in use, so this relies on
                ' entries being packed from index 0.
                ipaddresses(noOfIPAddressesUsed()) = temp
                updateIPAddresses()
            End If
        End If

    End Sub

    Private Sub updateIPAddresses()
        ' Pre: none
        ' Post: the contents of the ListBox for the IP addresses have been updated

        Dim i As Integer

        ' Empty current contents
        listboxIPAddresses.Items.Clear()

        ' Repopulate list box items
        For i = 0 To (noOfIPAddressesUsed() - 1)
            ' List positions match array indexes, which the remove handler relies on when it uses
            ' SelectedIndex as an array index.
            listboxIPAddresses.Items.Add(ipaddresses(i))
        Next


    End Sub

    Private Sub butRemoveIPAddress_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butRemoveIPAddress.Click
        ' Pre: at least one IP address is available
        ' Post: the selected IP address is removed

        Dim index As Integer

        ' If not items available exit this routine
        If listboxIPAddresses.Items.Count <= 0 Or listboxIPAddresses.SelectedIndex < 0 Then
            Return
        End If

        ' Get selected item
        index = listboxIPAddresses.SelectedIndex

        ' Remove from list
        For i As Integer = index To UBound(ipaddresses) - 2 Step 1
            ' Moves every later entry down one place so the addresses stay packed from index 0
            ' with no gaps. The second-last slot is then blanked, because its value now sits one
            ' place lower.
            ipaddresses(i) = ipaddresses(i + 1)
        Next

        ' Empty last index
        ipaddresses(UBound(ipaddresses) - 1) = ""

        ' Update the text in the listbox
        updateIPAddresses()

    End Sub
End Class
