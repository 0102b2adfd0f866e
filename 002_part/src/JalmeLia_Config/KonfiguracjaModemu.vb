' Lets the user pick a serial port, a PIN and an SMS centre for a GSM modem, saves them to
' Tools.Settings, and can probe the modem. On load, the SMS-centre combo is filled from a fixed
' dictionary and the port combo from the system's serial port names, and then the saved values are
' restored. Save, Test and Discover all work out the SMS centre the same way. Test and Discover
' build a ModemGSM with a 5000 timeout from the current inputs, so values that have not been saved
' can be tried first.
Namespace JalmeLia_Config
Public Class KonfiguracjaModemu

    Private Sub Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Any failing step, such as a missing setting or a duplicate key rejected by
        ' Dictionary.Add, is skipped, and the form still opens.
        On Error Resume Next

        Dim smsCenters = New Dictionary(Of String, String)
        smsCenters.Add(a.o.뎋(), a.o.뎋())
        smsCenters.Add(a.o.덷뎤(), a.o.덷덗())
        smsCenters.Add(a.o.덷뎜(), a.o.덷돀())
        smsCenters.Add(a.o.덷덕(), a.o.덷뎟())
        smsCenters.Add(a.o.덷덾(), a.o.덷더())
        smsCenters.Add(a.o.덷덝(), a.o.덷덥())
        smsCenters.Add(a.o.덷덿(), a.o.덷뎪())
        smsCenters.Add(a.o.덷뎰(), a.o.덷뎒())
        smsCenters.Add(a.o.덷덫(), a.o.덷뎟())
        smsCenters.Add(a.o.덷돆(), a.o.덷덤())
        smsCenters.Add(a.o.덷덐(), a.o.덷뎁())
        smsCenters.Add(a.o.덷뎆(), a.o.덷덲())
        smsCenters.Add(a.o.덷뎦(), a.o.덷뎕())
        smsCenters.Add(a.o.덷덱(), a.o.덷덼())

        selSMSCenter.DisplayMember = a.o.뎍덓()
        selSMSCenter.ValueMember = a.o.덷뎨()
        ' A BindingSource over a dictionary yields KeyValuePair items, so the display and value
        ' members above name properties of that pair.
        selSMSCenter.DataSource = New BindingSource(smsCenters, Nothing)

        selCOMM.Items.Clear()
        For Each portName As String In My.Computer.Ports.SerialPortNames
            selCOMM.Items.Add(portName)
        Next


        selCOMM.SelectedText = Tools.Settings(a.o.덵())
        txtPIN.Text = Tools.Settings(a.o.돇())

        ' If the stored centre matches a known value, that entry is selected; otherwise the stored
        ' string is put into the combo's editable text.
        If smsCenters.ContainsValue(Tools.Settings(a.o.뎂()).Replace(a.o.뎮덨(), a.o.뎋())) Then
            selSMSCenter.SelectedValue = Tools.Settings(a.o.뎂()).Replace(a.o.뎮덨(), a.o.뎋())
        Else
            selSMSCenter.Text = Tools.Settings(a.o.뎂()).Replace(a.o.뎮덨(), a.o.뎋())
        End If
    End Sub


    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        On Error Resume Next
        Tools.Settings(a.o.돇()) = txtPIN.Text
        Tools.Settings(a.o.덵()) = selCOMM.Text
        ' SelectedIndex -1 means typed text and 0 is the first entry; both use the combo text with
        ' the same substitution, and any later entry uses its dictionary value.
        Tools.Settings(a.o.뎂()) = If(selSMSCenter.SelectedIndex <= 0, selSMSCenter.Text.Replace(a.o.뎮덨(), a.o.뎋()), selSMSCenter.SelectedValue)
        Tools.Store.Save(False)

        Me.Close()
    End Sub

    Private Sub btnTest_Click(sender As Object, e As EventArgs) Handles btnTest.Click
        Cursor = Cursors.WaitCursor
        Dim modem As New ModemGSM(selCOMM.Text, txtPIN.Text, If(selSMSCenter.SelectedIndex <= 0, selSMSCenter.Text.Replace(a.o.뎮덨(), a.o.뎋()), selSMSCenter.SelectedValue), 5000)
        modem.Testuj()
        Cursor = Cursors.Arrow
    End Sub

    Private Sub btnDiscover_Click(sender As Object, e As EventArgs) Handles btnDiscover.Click
        ' Probing runs only when the trimmed port text differs from the reset value. The labels
        ' are reset first so that no results from an earlier probe stay on screen.
        If selCOMM.Text.Trim <> a.o.뎋() Then
            lblManufacturerText.Text = a.o.뎋()
            lblCSQText.Text = a.o.뎋()
            lblIMEIText.Text = a.o.뎋()
            lblModelText.Text = a.o.뎋()
            lblNumberText.Text = a.o.뎋()
            lblPINText.Text = a.o.뎋()
            lblSMSCenterText.Text = a.o.뎋()
            lblSNtext.Text = a.o.뎋()
            lblCSQText.Text = a.o.뎋()
            Cursor = Cursors.WaitCursor
            Dim modem As New ModemGSM(selCOMM.Text, txtPIN.Text, If(selSMSCenter.SelectedIndex <= 0, selSMSCenter.Text.Replace(a.o.뎮덨(), a.o.뎋()), selSMSCenter.SelectedValue), 5000)
            If modem.Rozpoznaj() Then
                lblManufacturerText.Text = modem.IMEI
                lblIMEIText.Text = modem.NumerIMEI
                lblModelText.Text = modem.NrModemu
                lblNumberText.Text = If(modem.NumerWłasny Is a.o.뎋(), a.o.덷뎷(), modem.NumerWłasny)
                lblPINText.Text = If(modem.PinPróby, a.o.덷뎏(), a.o.덷뎢())
                lblSMSCenterText.Text = If(modem.CentrumSMS Is a.o.뎋(), a.o.덷뎷(), modem.CentrumSMS)
                lblSNtext.Text = modem.NumerSeryjny
                Dim signalQuality As Integer
                ' If TryParse fails, signalQuality becomes 0, so an unreadable reply lands in the
                ' same band as 99. Values of 1, 31 to 98, or above 99 match no band and leave the
                ' label at its reset value.
                Integer.TryParse(modem.Sygnał, signalQuality)
                If signalQuality = 99 Or signalQuality = 0 Then lblCSQText.Text = a.o.덷덖()
                If signalQuality >= 2 And signalQuality <= 9 Then lblCSQText.Text = a.o.덷뎈()
                If signalQuality >= 10 And signalQuality <= 14 Then lblCSQText.Text = a.o.덙()
                If signalQuality >= 15 And signalQuality <= 19 Then lblCSQText.Text = a.o.덷덴()
                If signalQuality >= 20 And signalQuality <= 30 Then lblCSQText.Text = a.o.덷뎶()
            Else
                MsgBox(a.o.덷뎖(), vbCritical)
            End If
            Cursor = Cursors.Default
        End If
    End Sub


    Private Sub txtPIN_TextChanged(sender As Object, e As EventArgs) Handles txtPIN.TextChanged

    End Sub

    Private Sub Label4_Click(sender As Object, e As EventArgs) Handles Label4.Click

    End Sub

    Private Sub btnScanPorts_Click(sender As Object, e As EventArgs) Handles btnScanPorts.Click
        If MsgBox(a.o.덷뎅(), vbQuestion + vbYesNo) = vbYes Then
            Cursor = Cursors.WaitCursor
            ' The scan runs only after the user confirms, and the result of ListaModemów is shown
            ' as it is.
            MsgBox(Tracker.Comunicator.ListaModemów(), vbInformation)
            Cursor = Cursors.Default
        End If
    End Sub



    Private Sub Form_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without calling the save path, so any edits are dropped.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
End Class
End Namespace
