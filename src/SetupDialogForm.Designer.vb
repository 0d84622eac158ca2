<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupDialogForm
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetupDialogForm))
        Me.grpStartup = New System.Windows.Forms.GroupBox()
        Me.txtSpecific = New System.Windows.Forms.TextBox()
        Me.optSpecific = New System.Windows.Forms.RadioButton()
        Me.optLast = New System.Windows.Forms.RadioButton()
        Me.grpBacklash = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBackAmount = New System.Windows.Forms.TextBox()
        Me.chkBacklash = New System.Windows.Forms.CheckBox()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpCopyright = New System.Windows.Forms.GroupBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblWebsite = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.grpStepper = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.chkAdvanced = New System.Windows.Forms.CheckBox()
        Me.txtRDF = New System.Windows.Forms.TextBox()
        Me.txtMaxPos = New System.Windows.Forms.TextBox()
        Me.txtMinPos = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtStepSize = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.trkDelay = New System.Windows.Forms.TrackBar()
        Me.chkRev = New System.Windows.Forms.CheckBox()
        Me.grpStartup.SuspendLayout()
        Me.grpBacklash.SuspendLayout()
        Me.grpCopyright.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpStepper.SuspendLayout()
        CType(Me.trkDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpStartup
        '
        Me.grpStartup.Controls.Add(Me.txtSpecific)
        Me.grpStartup.Controls.Add(Me.optSpecific)
        Me.grpStartup.Controls.Add(Me.optLast)
        Me.grpStartup.Location = New System.Drawing.Point(13, 12)
        Me.grpStartup.Name = "grpStartup"
        Me.grpStartup.Size = New System.Drawing.Size(137, 133)
        Me.grpStartup.TabIndex = 0
        Me.grpStartup.TabStop = False
        Me.grpStartup.Text = "Startup Position"
        '
        'txtSpecific
        '
        Me.txtSpecific.Location = New System.Drawing.Point(9, 101)
        Me.txtSpecific.Name = "txtSpecific"
        Me.txtSpecific.Size = New System.Drawing.Size(91, 20)
        Me.txtSpecific.TabIndex = 3
        '
        'optSpecific
        '
        Me.optSpecific.AutoSize = True
        Me.optSpecific.Location = New System.Drawing.Point(9, 72)
        Me.optSpecific.Name = "optSpecific"
        Me.optSpecific.Size = New System.Drawing.Size(103, 17)
        Me.optSpecific.TabIndex = 2
        Me.optSpecific.TabStop = True
        Me.optSpecific.Text = "Specific Position"
        Me.optSpecific.UseVisualStyleBackColor = True
        '
        'optLast
        '
        Me.optLast.AutoSize = True
        Me.optLast.Location = New System.Drawing.Point(9, 36)
        Me.optLast.Name = "optLast"
        Me.optLast.Size = New System.Drawing.Size(85, 17)
        Me.optLast.TabIndex = 1
        Me.optLast.TabStop = True
        Me.optLast.Text = "Last Position"
        Me.optLast.UseVisualStyleBackColor = True
        '
        'grpBacklash
        '
        Me.grpBacklash.Controls.Add(Me.Label1)
        Me.grpBacklash.Controls.Add(Me.txtBackAmount)
        Me.grpBacklash.Controls.Add(Me.chkBacklash)
        Me.grpBacklash.Location = New System.Drawing.Point(13, 153)
        Me.grpBacklash.Name = "grpBacklash"
        Me.grpBacklash.Size = New System.Drawing.Size(138, 110)
        Me.grpBacklash.TabIndex = 2
        Me.grpBacklash.TabStop = False
        Me.grpBacklash.Text = "Backlash Settings"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(42, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Amount (Steps)"
        '
        'txtBackAmount
        '
        Me.txtBackAmount.Location = New System.Drawing.Point(5, 66)
        Me.txtBackAmount.Name = "txtBackAmount"
        Me.txtBackAmount.Size = New System.Drawing.Size(31, 20)
        Me.txtBackAmount.TabIndex = 1
        Me.txtBackAmount.Text = "0"
        '
        'chkBacklash
        '
        Me.chkBacklash.Location = New System.Drawing.Point(9, 19)
        Me.chkBacklash.Name = "chkBacklash"
        Me.chkBacklash.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBacklash.Size = New System.Drawing.Size(112, 30)
        Me.chkBacklash.TabIndex = 0
        Me.chkBacklash.Text = "Enable Backlash Correction"
        Me.chkBacklash.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.chkBacklash.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(474, 12)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(89, 24)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(474, 48)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(89, 26)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'grpCopyright
        '
        Me.grpCopyright.Controls.Add(Me.lblVersion)
        Me.grpCopyright.Controls.Add(Me.Label7)
        Me.grpCopyright.Controls.Add(Me.lblWebsite)
        Me.grpCopyright.Controls.Add(Me.Label2)
        Me.grpCopyright.Location = New System.Drawing.Point(429, 196)
        Me.grpCopyright.Name = "grpCopyright"
        Me.grpCopyright.Size = New System.Drawing.Size(175, 67)
        Me.grpCopyright.TabIndex = 6
        Me.grpCopyright.TabStop = False
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(88, 48)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(31, 13)
        Me.lblVersion.TabIndex = 3
        Me.lblVersion.Text = "1.1.2"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 48)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Driver Version"
        '
        'lblWebsite
        '
        Me.lblWebsite.AutoSize = True
        Me.lblWebsite.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebsite.ForeColor = System.Drawing.SystemColors.HotTrack
        Me.lblWebsite.Location = New System.Drawing.Point(18, 30)
        Me.lblWebsite.Name = "lblWebsite"
        Me.lblWebsite.Size = New System.Drawing.Size(141, 13)
        Me.lblWebsite.TabIndex = 1
        Me.lblWebsite.Text = "http://www.cynotix.co.uk"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "© 2016 Cynotix"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(497, 103)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(51, 62)
        Me.PictureBox1.TabIndex = 7
        Me.PictureBox1.TabStop = False
        '
        'grpStepper
        '
        Me.grpStepper.Controls.Add(Me.Label13)
        Me.grpStepper.Controls.Add(Me.Label12)
        Me.grpStepper.Controls.Add(Me.chkAdvanced)
        Me.grpStepper.Controls.Add(Me.txtRDF)
        Me.grpStepper.Controls.Add(Me.txtMaxPos)
        Me.grpStepper.Controls.Add(Me.txtMinPos)
        Me.grpStepper.Controls.Add(Me.Label11)
        Me.grpStepper.Controls.Add(Me.Label10)
        Me.grpStepper.Controls.Add(Me.Label9)
        Me.grpStepper.Controls.Add(Me.txtStepSize)
        Me.grpStepper.Controls.Add(Me.Label8)
        Me.grpStepper.Controls.Add(Me.Label6)
        Me.grpStepper.Controls.Add(Me.Label5)
        Me.grpStepper.Controls.Add(Me.Label4)
        Me.grpStepper.Controls.Add(Me.Label3)
        Me.grpStepper.Controls.Add(Me.trkDelay)
        Me.grpStepper.Controls.Add(Me.chkRev)
        Me.grpStepper.Location = New System.Drawing.Point(168, 12)
        Me.grpStepper.Name = "grpStepper"
        Me.grpStepper.Size = New System.Drawing.Size(254, 251)
        Me.grpStepper.TabIndex = 8
        Me.grpStepper.TabStop = False
        Me.grpStepper.Text = "Settings"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(24, 177)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(60, 13)
        Me.Label13.TabIndex = 23
        Me.Label13.Text = "Parameters"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(26, 163)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 22
        Me.Label12.Text = "Advanced"
        '
        'chkAdvanced
        '
        Me.chkAdvanced.AutoSize = True
        Me.chkAdvanced.Location = New System.Drawing.Point(19, 147)
        Me.chkAdvanced.Name = "chkAdvanced"
        Me.chkAdvanced.Size = New System.Drawing.Size(59, 17)
        Me.chkAdvanced.TabIndex = 21
        Me.chkAdvanced.Text = "Enable"
        Me.chkAdvanced.UseVisualStyleBackColor = True
        '
        'txtRDF
        '
        Me.txtRDF.Location = New System.Drawing.Point(144, 219)
        Me.txtRDF.Name = "txtRDF"
        Me.txtRDF.Size = New System.Drawing.Size(100, 20)
        Me.txtRDF.TabIndex = 20
        '
        'txtMaxPos
        '
        Me.txtMaxPos.Location = New System.Drawing.Point(144, 194)
        Me.txtMaxPos.Name = "txtMaxPos"
        Me.txtMaxPos.Size = New System.Drawing.Size(100, 20)
        Me.txtMaxPos.TabIndex = 19
        '
        'txtMinPos
        '
        Me.txtMinPos.Location = New System.Drawing.Point(144, 168)
        Me.txtMinPos.Name = "txtMinPos"
        Me.txtMinPos.Size = New System.Drawing.Size(100, 20)
        Me.txtMinPos.TabIndex = 18
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(107, 219)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Text = "RDF:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(88, 195)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(51, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Max Pos:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(91, 171)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 13)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Min Pos:"
        '
        'txtStepSize
        '
        Me.txtStepSize.Location = New System.Drawing.Point(144, 143)
        Me.txtStepSize.Name = "txtStepSize"
        Me.txtStepSize.Size = New System.Drawing.Size(100, 20)
        Me.txtStepSize.TabIndex = 14
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(84, 146)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(55, 13)
        Me.Label8.TabIndex = 13
        Me.Label8.Text = "Step Size:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 23)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(82, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Focuser Speed:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(219, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(25, 13)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "100"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(116, 48)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(19, 13)
        Me.Label4.TabIndex = 10
        Me.Label4.Text = "50"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(20, 47)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 9
        Me.Label3.Text = "0"
        '
        'trkDelay
        '
        Me.trkDelay.Location = New System.Drawing.Point(13, 60)
        Me.trkDelay.Maximum = 100
        Me.trkDelay.Name = "trkDelay"
        Me.trkDelay.Size = New System.Drawing.Size(231, 45)
        Me.trkDelay.TabIndex = 8
        '
        'chkRev
        '
        Me.chkRev.AutoSize = True
        Me.chkRev.Location = New System.Drawing.Point(19, 111)
        Me.chkRev.Name = "chkRev"
        Me.chkRev.Size = New System.Drawing.Size(141, 17)
        Me.chkRev.TabIndex = 7
        Me.chkRev.Text = "Reverse Motor Direction"
        Me.chkRev.UseVisualStyleBackColor = True
        '
        'SetupDialogForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(612, 271)
        Me.Controls.Add(Me.grpStepper)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.grpCopyright)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.grpBacklash)
        Me.Controls.Add(Me.grpStartup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetupDialogForm"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "MHP Compact Focuser - ASCOM"
        Me.grpStartup.ResumeLayout(False)
        Me.grpStartup.PerformLayout()
        Me.grpBacklash.ResumeLayout(False)
        Me.grpBacklash.PerformLayout()
        Me.grpCopyright.ResumeLayout(False)
        Me.grpCopyright.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpStepper.ResumeLayout(False)
        Me.grpStepper.PerformLayout()
        CType(Me.trkDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpStartup As System.Windows.Forms.GroupBox
    Friend WithEvents txtSpecific As System.Windows.Forms.TextBox
    Friend WithEvents optSpecific As System.Windows.Forms.RadioButton
    Friend WithEvents optLast As System.Windows.Forms.RadioButton
    Friend WithEvents grpBacklash As System.Windows.Forms.GroupBox
    Friend WithEvents chkBacklash As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtBackAmount As System.Windows.Forms.TextBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents grpCopyright As System.Windows.Forms.GroupBox
    Friend WithEvents lblWebsite As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents grpStepper As System.Windows.Forms.GroupBox
    Friend WithEvents lblVersion As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents chkRev As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents trkDelay As System.Windows.Forms.TrackBar
    Friend WithEvents txtStepSize As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents chkAdvanced As System.Windows.Forms.CheckBox
    Friend WithEvents txtRDF As System.Windows.Forms.TextBox
    Friend WithEvents txtMaxPos As System.Windows.Forms.TextBox
    Friend WithEvents txtMinPos As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class
