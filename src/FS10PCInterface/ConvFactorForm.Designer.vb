Namespace FS10PCInterface
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ConvFactorForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Button7 = New System.Windows.Forms.Button
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Button6 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.optInches = New System.Windows.Forms.RadioButton
        Me.optmillimeters = New System.Windows.Forms.RadioButton
        Me.Button3 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.optCCM = New System.Windows.Forms.RadioButton
        Me.optLPH = New System.Windows.Forms.RadioButton
        Me.optLPM = New System.Windows.Forms.RadioButton
        Me.optSCFH = New System.Windows.Forms.RadioButton
        Me.optSFPS = New System.Windows.Forms.RadioButton
        Me.optNCMH = New System.Windows.Forms.RadioButton
        Me.optNCMM = New System.Windows.Forms.RadioButton
        Me.optSCFM = New System.Windows.Forms.RadioButton
        Me.optSMPS = New System.Windows.Forms.RadioButton
        Me.optGPM = New System.Windows.Forms.RadioButton
        Me.optGPH = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.txtHeight = New System.Windows.Forms.TextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.optSquareDuct = New System.Windows.Forms.RadioButton
        Me.optRoundPipe = New System.Windows.Forms.RadioButton
        Me.txtIDWidth = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.ForeColor = System.Drawing.Color.Blue
        Me.TextBox2.Location = New System.Drawing.Point(223, 359)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(180, 27)
        Me.TextBox2.TabIndex = 95
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Blue
        Me.Button7.Location = New System.Drawing.Point(21, 356)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(180, 30)
        Me.Button7.TabIndex = 94
        Me.Button7.Text = "Verify Factor"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.ForeColor = System.Drawing.Color.Blue
        Me.TextBox1.Location = New System.Drawing.Point(241, 255)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(157, 23)
        Me.TextBox1.TabIndex = 93
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.Blue
        Me.Button6.Location = New System.Drawing.Point(240, 197)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(157, 30)
        Me.Button6.TabIndex = 92
        Me.Button6.Text = "CALCULATE"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.Location = New System.Drawing.Point(12, 470)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(176, 56)
        Me.Button2.TabIndex = 90
        Me.Button2.Text = "HOME"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optInches)
        Me.Panel1.Controls.Add(Me.optmillimeters)
        Me.Panel1.Location = New System.Drawing.Point(280, 77)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(132, 33)
        Me.Panel1.TabIndex = 89
        '
        'optInches
        '
        Me.optInches.AutoSize = True
        Me.optInches.Checked = True
        Me.optInches.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optInches.ForeColor = System.Drawing.Color.Blue
        Me.optInches.Location = New System.Drawing.Point(3, 8)
        Me.optInches.Name = "optInches"
        Me.optInches.Size = New System.Drawing.Size(39, 20)
        Me.optInches.TabIndex = 8
        Me.optInches.TabStop = True
        Me.optInches.Text = "in"
        Me.optInches.UseVisualStyleBackColor = True
        '
        'optmillimeters
        '
        Me.optmillimeters.AutoSize = True
        Me.optmillimeters.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optmillimeters.ForeColor = System.Drawing.Color.Blue
        Me.optmillimeters.Location = New System.Drawing.Point(64, 8)
        Me.optmillimeters.Name = "optmillimeters"
        Me.optmillimeters.Size = New System.Drawing.Size(54, 20)
        Me.optmillimeters.TabIndex = 9
        Me.optmillimeters.Text = "mm"
        Me.optmillimeters.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Blue
        Me.Button3.Location = New System.Drawing.Point(241, 287)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(157, 30)
        Me.Button3.TabIndex = 88
        Me.Button3.Text = "SAVE"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.optCCM)
        Me.GroupBox1.Controls.Add(Me.optLPH)
        Me.GroupBox1.Controls.Add(Me.optLPM)
        Me.GroupBox1.Controls.Add(Me.optSCFH)
        Me.GroupBox1.Controls.Add(Me.optSFPS)
        Me.GroupBox1.Controls.Add(Me.optNCMH)
        Me.GroupBox1.Controls.Add(Me.optNCMM)
        Me.GroupBox1.Controls.Add(Me.optSCFM)
        Me.GroupBox1.Controls.Add(Me.optSMPS)
        Me.GroupBox1.Controls.Add(Me.optGPM)
        Me.GroupBox1.Controls.Add(Me.optGPH)
        Me.GroupBox1.Font = New System.Drawing.Font("Verdana", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox1.Location = New System.Drawing.Point(21, 17)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(173, 300)
        Me.GroupBox1.TabIndex = 87
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Flow Units"
        '
        'optCCM
        '
        Me.optCCM.AutoSize = True
        Me.optCCM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCCM.ForeColor = System.Drawing.Color.Blue
        Me.optCCM.Location = New System.Drawing.Point(95, 263)
        Me.optCCM.Name = "optCCM"
        Me.optCCM.Size = New System.Drawing.Size(58, 20)
        Me.optCCM.TabIndex = 52
        Me.optCCM.Text = "CCM"
        Me.optCCM.UseVisualStyleBackColor = True
        '
        'optLPH
        '
        Me.optLPH.AutoSize = True
        Me.optLPH.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPH.ForeColor = System.Drawing.Color.Blue
        Me.optLPH.Location = New System.Drawing.Point(95, 218)
        Me.optLPH.Name = "optLPH"
        Me.optLPH.Size = New System.Drawing.Size(54, 20)
        Me.optLPH.TabIndex = 51
        Me.optLPH.Text = "LPH"
        Me.optLPH.UseVisualStyleBackColor = True
        '
        'optLPM
        '
        Me.optLPM.AutoSize = True
        Me.optLPM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optLPM.ForeColor = System.Drawing.Color.Blue
        Me.optLPM.Location = New System.Drawing.Point(95, 173)
        Me.optLPM.Name = "optLPM"
        Me.optLPM.Size = New System.Drawing.Size(55, 20)
        Me.optLPM.TabIndex = 50
        Me.optLPM.Text = "LPM"
        Me.optLPM.UseVisualStyleBackColor = True
        '
        'optSCFH
        '
        Me.optSCFH.AutoSize = True
        Me.optSCFH.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSCFH.ForeColor = System.Drawing.Color.Blue
        Me.optSCFH.Location = New System.Drawing.Point(10, 128)
        Me.optSCFH.Name = "optSCFH"
        Me.optSCFH.Size = New System.Drawing.Size(65, 20)
        Me.optSCFH.TabIndex = 41
        Me.optSCFH.Text = "SCFH"
        Me.optSCFH.UseVisualStyleBackColor = True
        '
        'optSFPS
        '
        Me.optSFPS.AutoSize = True
        Me.optSFPS.Checked = True
        Me.optSFPS.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSFPS.ForeColor = System.Drawing.Color.Blue
        Me.optSFPS.Location = New System.Drawing.Point(10, 38)
        Me.optSFPS.Name = "optSFPS"
        Me.optSFPS.Size = New System.Drawing.Size(62, 20)
        Me.optSFPS.TabIndex = 40
        Me.optSFPS.TabStop = True
        Me.optSFPS.Text = "SFPS"
        Me.optSFPS.UseVisualStyleBackColor = True
        '
        'optNCMH
        '
        Me.optNCMH.AutoSize = True
        Me.optNCMH.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNCMH.ForeColor = System.Drawing.Color.Blue
        Me.optNCMH.Location = New System.Drawing.Point(95, 128)
        Me.optNCMH.Name = "optNCMH"
        Me.optNCMH.Size = New System.Drawing.Size(69, 20)
        Me.optNCMH.TabIndex = 48
        Me.optNCMH.Text = "NCMH"
        Me.optNCMH.UseVisualStyleBackColor = True
        '
        'optNCMM
        '
        Me.optNCMM.AutoSize = True
        Me.optNCMM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optNCMM.ForeColor = System.Drawing.Color.Blue
        Me.optNCMM.Location = New System.Drawing.Point(95, 83)
        Me.optNCMM.Name = "optNCMM"
        Me.optNCMM.Size = New System.Drawing.Size(70, 20)
        Me.optNCMM.TabIndex = 46
        Me.optNCMM.Text = "NCMM"
        Me.optNCMM.UseVisualStyleBackColor = True
        '
        'optSCFM
        '
        Me.optSCFM.AutoSize = True
        Me.optSCFM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSCFM.ForeColor = System.Drawing.Color.Blue
        Me.optSCFM.Location = New System.Drawing.Point(10, 83)
        Me.optSCFM.Name = "optSCFM"
        Me.optSCFM.Size = New System.Drawing.Size(66, 20)
        Me.optSCFM.TabIndex = 47
        Me.optSCFM.Text = "SCFM"
        Me.optSCFM.UseVisualStyleBackColor = True
        '
        'optSMPS
        '
        Me.optSMPS.AutoSize = True
        Me.optSMPS.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSMPS.ForeColor = System.Drawing.Color.Blue
        Me.optSMPS.Location = New System.Drawing.Point(95, 38)
        Me.optSMPS.Name = "optSMPS"
        Me.optSMPS.Size = New System.Drawing.Size(66, 20)
        Me.optSMPS.TabIndex = 45
        Me.optSMPS.Text = "NMPS"
        Me.optSMPS.UseVisualStyleBackColor = True
        '
        'optGPM
        '
        Me.optGPM.AutoSize = True
        Me.optGPM.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGPM.ForeColor = System.Drawing.Color.Blue
        Me.optGPM.Location = New System.Drawing.Point(10, 173)
        Me.optGPM.Name = "optGPM"
        Me.optGPM.Size = New System.Drawing.Size(57, 20)
        Me.optGPM.TabIndex = 43
        Me.optGPM.Text = "GPM"
        Me.optGPM.UseVisualStyleBackColor = True
        '
        'optGPH
        '
        Me.optGPH.AutoSize = True
        Me.optGPH.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optGPH.ForeColor = System.Drawing.Color.Blue
        Me.optGPH.Location = New System.Drawing.Point(11, 218)
        Me.optGPH.Name = "optGPH"
        Me.optGPH.Size = New System.Drawing.Size(56, 20)
        Me.optGPH.TabIndex = 44
        Me.optGPH.Text = "GPH"
        Me.optGPH.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(221, 153)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 16)
        Me.Label3.TabIndex = 85
        Me.Label3.Text = "Height"
        Me.Label3.Visible = False
        '
        'txtHeight
        '
        Me.txtHeight.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtHeight.ForeColor = System.Drawing.Color.Blue
        Me.txtHeight.Location = New System.Drawing.Point(280, 153)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(117, 22)
        Me.txtHeight.TabIndex = 84
        Me.txtHeight.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Blue
        Me.Label2.Location = New System.Drawing.Point(221, 117)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(59, 16)
        Me.Label2.TabIndex = 83
        Me.Label2.Text = "Pipe ID"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(206, 85)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 16)
        Me.Label1.TabIndex = 82
        Me.Label1.Text = "Line size"
        '
        'optSquareDuct
        '
        Me.optSquareDuct.AutoSize = True
        Me.optSquareDuct.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optSquareDuct.ForeColor = System.Drawing.Color.Blue
        Me.optSquareDuct.Location = New System.Drawing.Point(265, 43)
        Me.optSquareDuct.Name = "optSquareDuct"
        Me.optSquareDuct.Size = New System.Drawing.Size(114, 20)
        Me.optSquareDuct.TabIndex = 81
        Me.optSquareDuct.Text = "Square Duct"
        Me.optSquareDuct.UseVisualStyleBackColor = True
        '
        'optRoundPipe
        '
        Me.optRoundPipe.AutoSize = True
        Me.optRoundPipe.Checked = True
        Me.optRoundPipe.Font = New System.Drawing.Font("Verdana", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optRoundPipe.ForeColor = System.Drawing.Color.Blue
        Me.optRoundPipe.Location = New System.Drawing.Point(265, 17)
        Me.optRoundPipe.Name = "optRoundPipe"
        Me.optRoundPipe.Size = New System.Drawing.Size(106, 20)
        Me.optRoundPipe.TabIndex = 80
        Me.optRoundPipe.TabStop = True
        Me.optRoundPipe.Text = "Round Pipe"
        Me.optRoundPipe.UseVisualStyleBackColor = True
        '
        'txtIDWidth
        '
        Me.txtIDWidth.Font = New System.Drawing.Font("Verdana", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtIDWidth.ForeColor = System.Drawing.Color.Blue
        Me.txtIDWidth.Location = New System.Drawing.Point(280, 116)
        Me.txtIDWidth.Name = "txtIDWidth"
        Me.txtIDWidth.Size = New System.Drawing.Size(117, 22)
        Me.txtIDWidth.TabIndex = 100
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(228, 343)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 13)
        Me.Label4.TabIndex = 96
        Me.Label4.Text = "Saved Conversion Factor"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Verdana", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(220, 239)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(198, 13)
        Me.Label5.TabIndex = 97
        Me.Label5.Text = "Calculated Conversion Factor"
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.Blue
        Me.Button1.Location = New System.Drawing.Point(231, 470)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(176, 56)
        Me.Button1.TabIndex = 98
        Me.Button1.Text = "BACK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'ConvFactorForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(416, 544)
        Me.ControlBox = False
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextBox2)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button6)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtHeight)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.optSquareDuct)
        Me.Controls.Add(Me.optRoundPipe)
        Me.Controls.Add(Me.txtIDWidth)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(150, 100)
        Me.Name = "ConvFactorForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Flow Units, ID & Conversion Factor"
        Me.TopMost = True
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents optInches As System.Windows.Forms.RadioButton
    Friend WithEvents optmillimeters As System.Windows.Forms.RadioButton
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents optCCM As System.Windows.Forms.RadioButton
    Friend WithEvents optLPH As System.Windows.Forms.RadioButton
    Friend WithEvents optLPM As System.Windows.Forms.RadioButton
    Friend WithEvents optSCFH As System.Windows.Forms.RadioButton
    Friend WithEvents optSFPS As System.Windows.Forms.RadioButton
    Friend WithEvents optNCMH As System.Windows.Forms.RadioButton
    Friend WithEvents optNCMM As System.Windows.Forms.RadioButton
    Friend WithEvents optSCFM As System.Windows.Forms.RadioButton
    Friend WithEvents optSMPS As System.Windows.Forms.RadioButton
    Friend WithEvents optGPM As System.Windows.Forms.RadioButton
    Friend WithEvents optGPH As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtHeight As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents optSquareDuct As System.Windows.Forms.RadioButton
    Friend WithEvents optRoundPipe As System.Windows.Forms.RadioButton
    Friend WithEvents txtIDWidth As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
End Namespace
