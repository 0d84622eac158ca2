Imports ASCOM
Imports ASCOM.Utilities

<System.Runtime.InteropServices.ComVisible(False)> _
Public Class SetupDialogForm

    ''' <summary>
    ''' The Load and OK handlers are attached here with AddHandler instead of a Handles clause.
    ''' btnOK_Click has no Handles clause, so this registration is the only thing that routes OK
    ''' clicks to it.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        AddHandler Load, AddressOf SetupDialogForm_Load
        AddHandler btnOK.Click, AddressOf btnOK_Click
    End Sub

    Private Sub SetupDialogForm_Load(sender As System.Object, e As System.EventArgs)
        ' Each control is filled from a shared Focuser member. btnOK_Click writes the same members
        ' back from the same controls, so a new setting needs a line in both methods.
        optLast.Checked = Not Focuser.startSpecific
        optSpecific.Checked = Focuser.startSpecific
        txtSpecific.Text = CStr(Focuser.specificPosition)
        chkBacklash.Checked = Focuser.backlashEnabled
        txtBackAmount.Text = CStr(Focuser.backlashAmount)
        ' A TrackBar throws ArgumentOutOfRangeException when Value is set outside its Minimum to
        ' Maximum range, so focuserSpeed must already lie within that range.
        trkDelay.Value = Focuser.focuserSpeed
        chkRev.Checked = Focuser.reverseDirection
        txtStepSize.Text = CStr(Focuser.stepSize)
        txtMinPos.Text = CStr(Focuser.minPosition)
        txtMaxPos.Text = CStr(Focuser.maxPosition)
        txtRDF.Text = CStr(Focuser.rdf)
        ' Enable opens unchecked, so the advanced fields open locked.
        chkAdvanced_CheckedChanged(chkAdvanced, e)
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs)
        ' Every numeric field must pass checkint before any setting is stored.
        Dim fields As TextBox() = {txtSpecific, txtBackAmount, txtStepSize, txtMinPos, txtMaxPos, txtRDF}
        Dim names As String() = {"Specific Position", "Backlash Amount", "Step Size", "Min Pos", "Max Pos", "RDF"}
        ' The values, fields and names arrays line up by index. For example, index 3 is read from
        ' txtMinPos, is reported as "Min Pos" and is stored in minPosition.
        Dim values(5) As Integer
        For i As Integer = 0 To 5
            values(i) = checkint(fields(i).Text)
            ' The loop stops at the first invalid field. At that point no Focuser member has been
            ' changed and DialogResult is still unset, so the dialog stays open for the user to
            ' correct the entry.
            If values(i) = -1 Then
                MessageBox.Show(names(i) & " must be a whole number of 0 or more.")
                Exit Sub
            End If
        Next
        Focuser.startSpecific = optSpecific.Checked
        Focuser.specificPosition = values(0)
        Focuser.backlashEnabled = chkBacklash.Checked
        Focuser.backlashAmount = values(1)
        Focuser.focuserSpeed = trkDelay.Value
        Focuser.reverseDirection = chkRev.Checked
        Focuser.stepSize = values(2)
        Focuser.minPosition = values(3)
        Focuser.maxPosition = values(4)
        Focuser.rdf = values(5)
        ' Setting DialogResult closes a dialog shown with ShowDialog and returns OK to the caller.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub PictureBox1_Click(sender As System.Object, e As System.EventArgs) Handles PictureBox1.Click
        ' Process.Start hands the address to the shell, which opens it in the default browser.
        Try : System.Diagnostics.Process.Start("http://ascom-standards.org/") : Catch noBrowser As System.ComponentModel.Win32Exception
            ' Only this error code shows a message; any other Win32Exception is ignored silently.
            If (noBrowser.ErrorCode = -2147467259) Then MessageBox.Show(noBrowser.Message)
        Catch other As System.Exception : MessageBox.Show(other.Message) : End Try
    End Sub

    Private Sub btnCancel_Click(sender As System.Object, e As System.EventArgs) Handles btnCancel.Click
        ' Closes without reading any of the fields.
        Me.Close()
    End Sub

    Private Sub lblWebsite_Click(sender As System.Object, e As System.EventArgs) Handles lblWebsite.Click
        ' The errors are handled in the same way as in PictureBox1_Click.
        Try : System.Diagnostics.Process.Start("http://www.cynotix.co.uk/") : Catch noBrowser As System.ComponentModel.Win32Exception
            If (noBrowser.ErrorCode = -2147467259) Then MessageBox.Show(noBrowser.Message)
        Catch other As System.Exception : MessageBox.Show(other.Message) : End Try
    End Sub

    ''' <summary>
    ''' SetupDialogForm_Load also calls this handler directly, so the enabled state of the fields is
    ''' set before the user touches the checkbox.
    ''' </summary>
    Private Sub chkAdvanced_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkAdvanced.CheckedChanged
        ' CheckedChanged also fires when Checked is set from code, so setting it to True there
        ' shows the warning too.
        If chkAdvanced.Checked Then
            txtMaxPos.Enabled = True
            txtMinPos.Enabled = True
            txtRDF.Enabled = True
            MessageBox.Show("These functions are for ADVANCED USERS only.  Change the default settings in these fields only when requested by Cynotix support.  Incorrect settings may cause your focuser not to work")
        Else
            ' Disabled fields are still read and checked by btnOK_Click. Their loaded values are
            ' therefore stored back even when they cannot be edited.
            txtMaxPos.Enabled = False
            txtMinPos.Enabled = False
            txtRDF.Enabled = False
        End If
    End Sub

    Private Function checkint(strval As String) As Integer
        ' Non-numeric, negative or too large text returns -1, so -1 marks invalid input. Fractions are
        ' truncated, e.g. "12.7" gives 12.
        If IsNumeric(strval) AndAlso Int(strval) >= 0 AndAlso Int(Val(strval)) <= Integer.MaxValue Then
            ' Val reads the leading numeric part of the text, and Int rounds it down. For example,
            ' "0" gives 0, which is valid and is not confused with the -1 failure marker.
            Return CInt(Int(Val(strval)))
        Else
            Return -1
        End If
    End Function

End Class
