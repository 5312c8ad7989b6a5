Namespace FS10PCInterface
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CalcKFactorsForm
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
        Me.txtX1 = New System.Windows.Forms.TextBox
        Me.txtY1 = New System.Windows.Forms.TextBox
        Me.txtX2 = New System.Windows.Forms.TextBox
        Me.txtY2 = New System.Windows.Forms.TextBox
        Me.txtX3 = New System.Windows.Forms.TextBox
        Me.txtY3 = New System.Windows.Forms.TextBox
        Me.txtX4 = New System.Windows.Forms.TextBox
        Me.txtY4 = New System.Windows.Forms.TextBox
        Me.txtX5 = New System.Windows.Forms.TextBox
        Me.txtY5 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.lbl1K1 = New System.Windows.Forms.Label
        Me.lbl1K2 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label31 = New System.Windows.Forms.Label
        Me.lbl2K1 = New System.Windows.Forms.Label
        Me.lbl2K2 = New System.Windows.Forms.Label
        Me.lbl2K3 = New System.Windows.Forms.Label
        Me.lbl3K1 = New System.Windows.Forms.Label
        Me.lbl3K2 = New System.Windows.Forms.Label
        Me.lbl3K3 = New System.Windows.Forms.Label
        Me.lbl3K4 = New System.Windows.Forms.Label
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(148, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Actual "
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(20, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "ELVATRO Meter"
        '
        'txtX1
        '
        Me.txtX1.Location = New System.Drawing.Point(5, 22)
        Me.txtX1.Name = "txtX1"
        Me.txtX1.Size = New System.Drawing.Size(92, 20)
        Me.txtX1.TabIndex = 2
        '
        'txtY1
        '
        Me.txtY1.Location = New System.Drawing.Point(117, 22)
        Me.txtY1.Name = "txtY1"
        Me.txtY1.Size = New System.Drawing.Size(92, 20)
        Me.txtY1.TabIndex = 7
        '
        'txtX2
        '
        Me.txtX2.Location = New System.Drawing.Point(5, 50)
        Me.txtX2.Name = "txtX2"
        Me.txtX2.Size = New System.Drawing.Size(92, 20)
        Me.txtX2.TabIndex = 3
        '
        'txtY2
        '
        Me.txtY2.Location = New System.Drawing.Point(117, 52)
        Me.txtY2.Name = "txtY2"
        Me.txtY2.Size = New System.Drawing.Size(92, 20)
        Me.txtY2.TabIndex = 8
        '
        'txtX3
        '
        Me.txtX3.Location = New System.Drawing.Point(5, 78)
        Me.txtX3.Name = "txtX3"
        Me.txtX3.Size = New System.Drawing.Size(92, 20)
        Me.txtX3.TabIndex = 4
        '
        'txtY3
        '
        Me.txtY3.Location = New System.Drawing.Point(117, 79)
        Me.txtY3.Name = "txtY3"
        Me.txtY3.Size = New System.Drawing.Size(92, 20)
        Me.txtY3.TabIndex = 9
        '
        'txtX4
        '
        Me.txtX4.Location = New System.Drawing.Point(5, 106)
        Me.txtX4.Name = "txtX4"
        Me.txtX4.Size = New System.Drawing.Size(92, 20)
        Me.txtX4.TabIndex = 5
        '
        'txtY4
        '
        Me.txtY4.Location = New System.Drawing.Point(117, 106)
        Me.txtY4.Name = "txtY4"
        Me.txtY4.Size = New System.Drawing.Size(92, 20)
        Me.txtY4.TabIndex = 10
        '
        'txtX5
        '
        Me.txtX5.Location = New System.Drawing.Point(5, 133)
        Me.txtX5.Name = "txtX5"
        Me.txtX5.Size = New System.Drawing.Size(92, 20)
        Me.txtX5.TabIndex = 6
        '
        'txtY5
        '
        Me.txtY5.Location = New System.Drawing.Point(117, 133)
        Me.txtY5.Name = "txtY5"
        Me.txtY5.Size = New System.Drawing.Size(92, 20)
        Me.txtY5.TabIndex = 11
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Blue
        Me.Label3.Location = New System.Drawing.Point(3, 254)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(66, 15)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "1st Order"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(2, 319)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 15)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "2nd Order"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Blue
        Me.Label5.Location = New System.Drawing.Point(2, 388)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(68, 15)
        Me.Label5.TabIndex = 14
        Me.Label5.Text = "3rd Order"
        '
        'lbl1K1
        '
        Me.lbl1K1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1K1.ForeColor = System.Drawing.Color.Blue
        Me.lbl1K1.Location = New System.Drawing.Point(3, 284)
        Me.lbl1K1.Name = "lbl1K1"
        Me.lbl1K1.Size = New System.Drawing.Size(98, 13)
        Me.lbl1K1.TabIndex = 15
        Me.lbl1K1.Text = "N/A"
        Me.lbl1K1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl1K2
        '
        Me.lbl1K2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl1K2.ForeColor = System.Drawing.Color.Blue
        Me.lbl1K2.Location = New System.Drawing.Point(111, 284)
        Me.lbl1K2.Name = "lbl1K2"
        Me.lbl1K2.Size = New System.Drawing.Size(98, 13)
        Me.lbl1K2.TabIndex = 16
        Me.lbl1K2.Text = "N/A"
        Me.lbl1K2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Blue
        Me.Label8.Location = New System.Drawing.Point(42, 226)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(25, 16)
        Me.Label8.TabIndex = 17
        Me.Label8.Text = "K1"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Blue
        Me.Label9.Location = New System.Drawing.Point(150, 226)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(25, 16)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "K2"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Blue
        Me.Label10.Location = New System.Drawing.Point(249, 226)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 16)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "K3"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.Blue
        Me.Label31.Location = New System.Drawing.Point(348, 226)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(25, 16)
        Me.Label31.TabIndex = 20
        Me.Label31.Text = "K4"
        '
        'lbl2K1
        '
        Me.lbl2K1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2K1.ForeColor = System.Drawing.Color.Blue
        Me.lbl2K1.Location = New System.Drawing.Point(3, 350)
        Me.lbl2K1.Name = "lbl2K1"
        Me.lbl2K1.Size = New System.Drawing.Size(98, 13)
        Me.lbl2K1.TabIndex = 21
        Me.lbl2K1.Text = "N/A"
        Me.lbl2K1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl2K2
        '
        Me.lbl2K2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2K2.ForeColor = System.Drawing.Color.Blue
        Me.lbl2K2.Location = New System.Drawing.Point(111, 350)
        Me.lbl2K2.Name = "lbl2K2"
        Me.lbl2K2.Size = New System.Drawing.Size(98, 13)
        Me.lbl2K2.TabIndex = 22
        Me.lbl2K2.Text = "N/A"
        Me.lbl2K2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl2K3
        '
        Me.lbl2K3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl2K3.ForeColor = System.Drawing.Color.Blue
        Me.lbl2K3.Location = New System.Drawing.Point(210, 350)
        Me.lbl2K3.Name = "lbl2K3"
        Me.lbl2K3.Size = New System.Drawing.Size(98, 13)
        Me.lbl2K3.TabIndex = 23
        Me.lbl2K3.Text = "N/A"
        Me.lbl2K3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl3K1
        '
        Me.lbl3K1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3K1.ForeColor = System.Drawing.Color.Blue
        Me.lbl3K1.Location = New System.Drawing.Point(3, 418)
        Me.lbl3K1.Name = "lbl3K1"
        Me.lbl3K1.Size = New System.Drawing.Size(98, 13)
        Me.lbl3K1.TabIndex = 24
        Me.lbl3K1.Text = "N/A"
        Me.lbl3K1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl3K2
        '
        Me.lbl3K2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3K2.ForeColor = System.Drawing.Color.Blue
        Me.lbl3K2.Location = New System.Drawing.Point(111, 418)
        Me.lbl3K2.Name = "lbl3K2"
        Me.lbl3K2.Size = New System.Drawing.Size(98, 13)
        Me.lbl3K2.TabIndex = 25
        Me.lbl3K2.Text = "N/A"
        Me.lbl3K2.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl3K3
        '
        Me.lbl3K3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3K3.ForeColor = System.Drawing.Color.Blue
        Me.lbl3K3.Location = New System.Drawing.Point(210, 418)
        Me.lbl3K3.Name = "lbl3K3"
        Me.lbl3K3.Size = New System.Drawing.Size(98, 13)
        Me.lbl3K3.TabIndex = 26
        Me.lbl3K3.Text = "N/A"
        Me.lbl3K3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lbl3K4
        '
        Me.lbl3K4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl3K4.ForeColor = System.Drawing.Color.Blue
        Me.lbl3K4.Location = New System.Drawing.Point(309, 418)
        Me.lbl3K4.Name = "lbl3K4"
        Me.lbl3K4.Size = New System.Drawing.Size(98, 13)
        Me.lbl3K4.TabIndex = 27
        Me.lbl3K4.Text = "N/A"
        Me.lbl3K4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(5, 162)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(204, 33)
        Me.Button1.TabIndex = 12
        Me.Button1.Text = "Calculate"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(263, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 13)
        Me.Label6.TabIndex = 29
        Me.Label6.Text = "Adjusted"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.Blue
        Me.Button2.Location = New System.Drawing.Point(12, 470)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(176, 56)
        Me.Button2.TabIndex = 30
        Me.Button2.Text = "HOME"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Verdana", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.Blue
        Me.Button3.Location = New System.Drawing.Point(231, 470)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(176, 56)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = "BACK"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(358, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(29, 13)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "Error"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.Blue
        Me.Label11.Location = New System.Drawing.Point(236, 29)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.TabIndex = 33
        Me.Label11.Text = "N/A"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Blue
        Me.Label12.Location = New System.Drawing.Point(236, 59)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(102, 13)
        Me.Label12.TabIndex = 34
        Me.Label12.Text = "N/A"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Blue
        Me.Label13.Location = New System.Drawing.Point(236, 86)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(102, 13)
        Me.Label13.TabIndex = 35
        Me.Label13.Text = "N/A"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Blue
        Me.Label14.Location = New System.Drawing.Point(236, 113)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(102, 13)
        Me.Label14.TabIndex = 36
        Me.Label14.Text = "N/A"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Blue
        Me.Label15.Location = New System.Drawing.Point(236, 140)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(102, 13)
        Me.Label15.TabIndex = 37
        Me.Label15.Text = "N/A"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(350, 29)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "N/A"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Blue
        Me.Label22.Location = New System.Drawing.Point(350, 59)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(45, 13)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "N/A"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Blue
        Me.Label23.Location = New System.Drawing.Point(350, 86)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(45, 13)
        Me.Label23.TabIndex = 40
        Me.Label23.Text = "N/A"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Blue
        Me.Label24.Location = New System.Drawing.Point(350, 113)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(45, 13)
        Me.Label24.TabIndex = 41
        Me.Label24.Text = "N/A"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.Blue
        Me.Label25.Location = New System.Drawing.Point(350, 140)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(45, 13)
        Me.Label25.TabIndex = 42
        Me.Label25.Text = "N/A"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'CalcKFactorsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(416, 544)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label25)
        Me.Controls.Add(Me.Label24)
        Me.Controls.Add(Me.Label23)
        Me.Controls.Add(Me.Label22)
        Me.Controls.Add(Me.Label21)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lbl3K4)
        Me.Controls.Add(Me.lbl3K3)
        Me.Controls.Add(Me.lbl3K2)
        Me.Controls.Add(Me.lbl3K1)
        Me.Controls.Add(Me.lbl2K3)
        Me.Controls.Add(Me.lbl2K2)
        Me.Controls.Add(Me.lbl2K1)
        Me.Controls.Add(Me.Label31)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.lbl1K2)
        Me.Controls.Add(Me.lbl1K1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtY5)
        Me.Controls.Add(Me.txtX5)
        Me.Controls.Add(Me.txtY4)
        Me.Controls.Add(Me.txtX4)
        Me.Controls.Add(Me.txtY3)
        Me.Controls.Add(Me.txtX3)
        Me.Controls.Add(Me.txtY2)
        Me.Controls.Add(Me.txtX2)
        Me.Controls.Add(Me.txtY1)
        Me.Controls.Add(Me.txtX1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Location = New System.Drawing.Point(150, 100)
        Me.Name = "CalcKFactorsForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "KFacors Calculation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtX1 As System.Windows.Forms.TextBox
    Friend WithEvents txtY1 As System.Windows.Forms.TextBox
    Friend WithEvents txtX2 As System.Windows.Forms.TextBox
    Friend WithEvents txtY2 As System.Windows.Forms.TextBox
    Friend WithEvents txtX3 As System.Windows.Forms.TextBox
    Friend WithEvents txtY3 As System.Windows.Forms.TextBox
    Friend WithEvents txtX4 As System.Windows.Forms.TextBox
    Friend WithEvents txtY4 As System.Windows.Forms.TextBox
    Friend WithEvents txtX5 As System.Windows.Forms.TextBox
    Friend WithEvents txtY5 As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lbl1K1 As System.Windows.Forms.Label
    Friend WithEvents lbl1K2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents lbl2K1 As System.Windows.Forms.Label
    Friend WithEvents lbl2K2 As System.Windows.Forms.Label
    Friend WithEvents lbl2K3 As System.Windows.Forms.Label
    Friend WithEvents lbl3K1 As System.Windows.Forms.Label
    Friend WithEvents lbl3K2 As System.Windows.Forms.Label
    Friend WithEvents lbl3K3 As System.Windows.Forms.Label
    Friend WithEvents lbl3K4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
End Class
End Namespace
