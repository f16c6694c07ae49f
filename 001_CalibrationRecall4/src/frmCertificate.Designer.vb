<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCertificate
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lbl_toolid = New System.Windows.Forms.Label
        Me.lbl_partno = New System.Windows.Forms.Label
        Me.lbl_location = New System.Windows.Forms.Label
        Me.lbl_desc = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl_standard = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape
        Me.Label7 = New System.Windows.Forms.Label
        Me.txt_temprature = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.txt_humidity = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txt_notes = New System.Windows.Forms.TextBox
        Me.lbl_printdate = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.btnPreview = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.Label12 = New System.Windows.Forms.Label
        Me.txt_submittedby = New System.Windows.Forms.TextBox
        Me.txt_submittedto = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.txt_AsReceived = New System.Windows.Forms.TextBox
        Me.txt_AsLeft = New System.Windows.Forms.TextBox
        Me.Label15 = New System.Windows.Forms.Label
        Me.txt_CalibrationProc = New System.Windows.Forms.TextBox
        Me.Label16 = New System.Windows.Forms.Label
        Me.txt_performedby = New System.Windows.Forms.TextBox
        Me.Label17 = New System.Windows.Forms.Label
        Me.txt_approvedby = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.date_calibrated = New CalibrationRecall4.DBDateTimePicker
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label1.Location = New System.Drawing.Point(15, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(37, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "ToolID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label2.Location = New System.Drawing.Point(15, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(65, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Part Number"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label3.Location = New System.Drawing.Point(15, 70)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Location"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label4.Location = New System.Drawing.Point(15, 95)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Description"
        '
        'lbl_toolid
        '
        Me.lbl_toolid.AutoSize = True
        Me.lbl_toolid.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_toolid.Location = New System.Drawing.Point(107, 20)
        Me.lbl_toolid.Name = "lbl_toolid"
        Me.lbl_toolid.Size = New System.Drawing.Size(0, 13)
        Me.lbl_toolid.TabIndex = 4
        '
        'lbl_partno
        '
        Me.lbl_partno.AutoSize = True
        Me.lbl_partno.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_partno.Location = New System.Drawing.Point(107, 45)
        Me.lbl_partno.Name = "lbl_partno"
        Me.lbl_partno.Size = New System.Drawing.Size(0, 13)
        Me.lbl_partno.TabIndex = 5
        '
        'lbl_location
        '
        Me.lbl_location.AutoSize = True
        Me.lbl_location.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_location.Location = New System.Drawing.Point(107, 70)
        Me.lbl_location.Name = "lbl_location"
        Me.lbl_location.Size = New System.Drawing.Size(0, 13)
        Me.lbl_location.TabIndex = 6
        '
        'lbl_desc
        '
        Me.lbl_desc.AutoSize = True
        Me.lbl_desc.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_desc.Location = New System.Drawing.Point(107, 95)
        Me.lbl_desc.Name = "lbl_desc"
        Me.lbl_desc.Size = New System.Drawing.Size(0, 13)
        Me.lbl_desc.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Underline)
        Me.Label5.Location = New System.Drawing.Point(15, 120)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Tag = "t000416"
        Me.Label5.Text = "Standards && Calibration Equipment Used:"
        '
        'lbl_standard
        '
        Me.lbl_standard.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_standard.Location = New System.Drawing.Point(15, 145)
        Me.lbl_standard.Name = "lbl_standard"
        Me.lbl_standard.Size = New System.Drawing.Size(412, 126)
        Me.lbl_standard.TabIndex = 9
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label6.Location = New System.Drawing.Point(15, 272)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(422, 13)
        Me.Label6.TabIndex = 10
        Me.Label6.Tag = "t000170"
        Me.Label6.Text = "** This information for this certificate is not saved to the database for future" & _
            " references.  **"
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(817, 546)
        Me.ShapeContainer1.TabIndex = 11
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape1
        '
        Me.LineShape1.BorderColor = System.Drawing.Color.White
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 24
        Me.LineShape1.X2 = 424
        Me.LineShape1.Y1 = 296
        Me.LineShape1.Y2 = 296
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label7.Location = New System.Drawing.Point(21, 336)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Tag = "t000173"
        Me.Label7.Text = "Relative Humidity:"
        '
        'txt_temprature
        '
        Me.txt_temprature.Location = New System.Drawing.Point(118, 306)
        Me.txt_temprature.Name = "txt_temprature"
        Me.txt_temprature.Size = New System.Drawing.Size(94, 20)
        Me.txt_temprature.TabIndex = 13
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label8.Location = New System.Drawing.Point(21, 442)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(69, 13)
        Me.Label8.TabIndex = 12
        Me.Label8.Tag = "t000175"
        Me.Label8.Text = "Date Printed:"
        '
        'txt_humidity
        '
        Me.txt_humidity.Location = New System.Drawing.Point(117, 332)
        Me.txt_humidity.Name = "txt_humidity"
        Me.txt_humidity.Size = New System.Drawing.Size(94, 20)
        Me.txt_humidity.TabIndex = 14
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label9.Location = New System.Drawing.Point(21, 361)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(174, 13)
        Me.Label9.TabIndex = 12
        Me.Label9.Tag = "t000174"
        Me.Label9.Text = "Notes     (Max Limit: 254 characters)"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label10.Location = New System.Drawing.Point(244, 310)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(83, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Tag = "t000172"
        Me.Label10.Text = "Date Calibrated:"
        '
        'txt_notes
        '
        Me.txt_notes.Location = New System.Drawing.Point(24, 380)
        Me.txt_notes.Multiline = True
        Me.txt_notes.Name = "txt_notes"
        Me.txt_notes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_notes.Size = New System.Drawing.Size(413, 54)
        Me.txt_notes.TabIndex = 16
        '
        'lbl_printdate
        '
        Me.lbl_printdate.AutoSize = True
        Me.lbl_printdate.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.lbl_printdate.Location = New System.Drawing.Point(21, 459)
        Me.lbl_printdate.Name = "lbl_printdate"
        Me.lbl_printdate.Size = New System.Drawing.Size(69, 13)
        Me.lbl_printdate.TabIndex = 12
        Me.lbl_printdate.Text = "June 8, 1997"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label11.Location = New System.Drawing.Point(22, 310)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(68, 13)
        Me.Label11.TabIndex = 17
        Me.Label11.Tag = "t000171"
        Me.Label11.Text = "Temperature:"
        '
        'btnPreview
        '
        Me.btnPreview.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnPreview.Location = New System.Drawing.Point(182, 490)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.Size = New System.Drawing.Size(125, 23)
        Me.btnPreview.TabIndex = 18
        Me.btnPreview.Tag = "t000183"
        Me.btnPreview.Text = "&Preview Certificate"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnCancel.Location = New System.Drawing.Point(395, 490)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(125, 23)
        Me.btnCancel.TabIndex = 19
        Me.btnCancel.Tag = "t000002"
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label12.Location = New System.Drawing.Point(564, 20)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(82, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Tag = "t000176"
        Me.Label12.Text = "SUBMITTED BY"
        '
        'txt_submittedby
        '
        Me.txt_submittedby.Location = New System.Drawing.Point(566, 36)
        Me.txt_submittedby.Multiline = True
        Me.txt_submittedby.Name = "txt_submittedby"
        Me.txt_submittedby.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_submittedby.Size = New System.Drawing.Size(219, 72)
        Me.txt_submittedby.TabIndex = 21
        '
        'txt_submittedto
        '
        Me.txt_submittedto.Location = New System.Drawing.Point(566, 127)
        Me.txt_submittedto.Multiline = True
        Me.txt_submittedto.Name = "txt_submittedto"
        Me.txt_submittedto.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txt_submittedto.Size = New System.Drawing.Size(219, 72)
        Me.txt_submittedto.TabIndex = 23
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label13.Location = New System.Drawing.Point(564, 111)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(81, 13)
        Me.Label13.TabIndex = 22
        Me.Label13.Tag = "t000177"
        Me.Label13.Text = "SUBMITTED TO"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label14.Location = New System.Drawing.Point(564, 210)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(66, 13)
        Me.Label14.TabIndex = 24
        Me.Label14.Tag = "t000178"
        Me.Label14.Text = "As Received"
        '
        'txt_AsReceived
        '
        Me.txt_AsReceived.Location = New System.Drawing.Point(567, 226)
        Me.txt_AsReceived.MaxLength = 40
        Me.txt_AsReceived.Name = "txt_AsReceived"
        Me.txt_AsReceived.Size = New System.Drawing.Size(238, 20)
        Me.txt_AsReceived.TabIndex = 25
        '
        'txt_AsLeft
        '
        Me.txt_AsLeft.Location = New System.Drawing.Point(566, 267)
        Me.txt_AsLeft.MaxLength = 40
        Me.txt_AsLeft.Name = "txt_AsLeft"
        Me.txt_AsLeft.Size = New System.Drawing.Size(238, 20)
        Me.txt_AsLeft.TabIndex = 27
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label15.Location = New System.Drawing.Point(563, 251)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(40, 13)
        Me.Label15.TabIndex = 26
        Me.Label15.Tag = "t000179"
        Me.Label15.Text = "As Left"
        '
        'txt_CalibrationProc
        '
        Me.txt_CalibrationProc.Location = New System.Drawing.Point(566, 309)
        Me.txt_CalibrationProc.MaxLength = 100
        Me.txt_CalibrationProc.Name = "txt_CalibrationProc"
        Me.txt_CalibrationProc.Size = New System.Drawing.Size(238, 20)
        Me.txt_CalibrationProc.TabIndex = 29
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label16.Location = New System.Drawing.Point(563, 293)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(110, 13)
        Me.Label16.TabIndex = 28
        Me.Label16.Tag = "t000180"
        Me.Label16.Text = "Calibration Procedure:"
        '
        'txt_performedby
        '
        Me.txt_performedby.Location = New System.Drawing.Point(567, 376)
        Me.txt_performedby.Name = "txt_performedby"
        Me.txt_performedby.Size = New System.Drawing.Size(238, 20)
        Me.txt_performedby.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label17.Location = New System.Drawing.Point(564, 360)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 30
        Me.Label17.Tag = "t000181"
        Me.Label17.Text = "Performed by:"
        '
        'txt_approvedby
        '
        Me.txt_approvedby.Location = New System.Drawing.Point(566, 417)
        Me.txt_approvedby.Name = "txt_approvedby"
        Me.txt_approvedby.Size = New System.Drawing.Size(238, 20)
        Me.txt_approvedby.TabIndex = 33
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label18.Location = New System.Drawing.Point(563, 401)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(70, 13)
        Me.Label18.TabIndex = 32
        Me.Label18.Tag = "t000182"
        Me.Label18.Text = "Approved by:"
        '
        'date_calibrated
        '
        Me.date_calibrated.CustomFormat = "M/d/yyyy"
        Me.date_calibrated.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.date_calibrated.Location = New System.Drawing.Point(333, 308)
        Me.date_calibrated.Name = "date_calibrated"
        Me.date_calibrated.Size = New System.Drawing.Size(104, 20)
        Me.date_calibrated.TabIndex = 34
        Me.date_calibrated.Value = New Date(2012, 4, 20, 0, 0, 0, 0)
        '
        'frmCertificate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(817, 546)
        Me.Controls.Add(Me.date_calibrated)
        Me.Controls.Add(Me.txt_approvedby)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txt_performedby)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.txt_CalibrationProc)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.txt_AsLeft)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.txt_AsReceived)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.txt_submittedto)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txt_submittedby)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lbl_printdate)
        Me.Controls.Add(Me.txt_notes)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txt_humidity)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txt_temprature)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lbl_standard)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lbl_desc)
        Me.Controls.Add(Me.lbl_location)
        Me.Controls.Add(Me.lbl_partno)
        Me.Controls.Add(Me.lbl_toolid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ShapeContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmCertificate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "t000184"
        Me.Text = "Certificate Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lbl_toolid As System.Windows.Forms.Label
    Friend WithEvents lbl_partno As System.Windows.Forms.Label
    Friend WithEvents lbl_location As System.Windows.Forms.Label
    Friend WithEvents lbl_desc As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl_standard As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_temprature As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txt_humidity As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_notes As System.Windows.Forms.TextBox
    Friend WithEvents lbl_printdate As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnPreview As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_submittedby As System.Windows.Forms.TextBox
    Friend WithEvents txt_submittedto As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txt_AsReceived As System.Windows.Forms.TextBox
    Friend WithEvents txt_AsLeft As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txt_CalibrationProc As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents txt_performedby As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents txt_approvedby As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents date_calibrated As CalibrationRecall4.DBDateTimePicker
End Class
