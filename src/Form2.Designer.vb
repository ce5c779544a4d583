<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents btnDownload As System.Windows.Forms.Button
    Friend WithEvents PBar1 As ProgBar.ProgBarPlus
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label1 = New System.Windows.Forms.Label
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.btnDownload = New System.Windows.Forms.Button
        Me.PBar1 = New ProgBar.ProgBarPlus
        Me.lblInfo = New System.Windows.Forms.Label
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Calibri", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Save the LOCUS log of the receiver to a file"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton1.Location = New System.Drawing.Point(16, 45)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabIndex = 1
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Text = "Logged data"
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.RadioButton2.Location = New System.Drawing.Point(150, 45)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabIndex = 2
        Me.RadioButton2.Text = "Full flash"
        '
        'btnDownload
        '
        Me.btnDownload.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.btnDownload.Location = New System.Drawing.Point(300, 42)
        Me.btnDownload.Name = "btnDownload"
        Me.btnDownload.Size = New System.Drawing.Size(92, 26)
        Me.btnDownload.TabIndex = 3
        Me.btnDownload.Text = "Download"
        Me.btnDownload.UseVisualStyleBackColor = True
        '
        'PBar1
        '
        Me.PBar1.BarType = ProgBar.ProgBarPlus.eBarType.Bar
        Me.PBar1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PBar1.BarColorSolid = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.PBar1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PBar1.ForeColor = System.Drawing.Color.Red
        Me.PBar1.Location = New System.Drawing.Point(12, 80)
        Me.PBar1.Name = "PBar1"
        Me.PBar1.Padding = New System.Windows.Forms.Padding(2)
        Me.PBar1.Size = New System.Drawing.Size(380, 29)
        Me.PBar1.TabIndex = 4
        Me.PBar1.TextShow = ProgBar.ProgBarPlus.eTextShow.Percent
        '
        'lblInfo
        '
        Me.lblInfo.AutoSize = True
        Me.lblInfo.Font = New System.Drawing.Font("Calibri", 12.0!)
        Me.lblInfo.Location = New System.Drawing.Point(12, 118)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Text = "Information"
        '
        'SaveFileDialog1
        '
        Me.SaveFileDialog1.FileName = "LOCUS_DataLogger.bin"
        Me.SaveFileDialog1.Filter = "(*.bin)|*.bin"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(404, 150)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.RadioButton1)
        Me.Controls.Add(Me.RadioButton2)
        Me.Controls.Add(Me.btnDownload)
        Me.Controls.Add(Me.PBar1)
        Me.Controls.Add(Me.lblInfo)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "LOCUS Download"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
