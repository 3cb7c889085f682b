<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmVirman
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
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.IZNOS = New System.Windows.Forms.TextBox()
        Me.NAZIV_2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.SVRHA_2 = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.DPO = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.ZIRO2 = New System.Windows.Forms.TextBox()
        Me.POZIV2_2 = New System.Windows.Forms.TextBox()
        Me.PRIMAOC_2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.POZIV2_1 = New System.Windows.Forms.TextBox()
        Me.DATUMMESTO = New System.Windows.Forms.TextBox()
        Me.VALUTA = New System.Windows.Forms.TextBox()
        Me.POZIV1_2 = New System.Windows.Forms.TextBox()
        Me.SIFRA = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.POZIV1_1 = New System.Windows.Forms.TextBox()
        Me.ZIRO1 = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(992, 378)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Button1)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.PictureBox1)
        Me.TabPage1.Controls.Add(Me.Label6)
        Me.TabPage1.Controls.Add(Me.IZNOS)
        Me.TabPage1.Controls.Add(Me.NAZIV_2)
        Me.TabPage1.Controls.Add(Me.Label5)
        Me.TabPage1.Controls.Add(Me.Label4)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label7)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.SVRHA_2)
        Me.TabPage1.Controls.Add(Me.Label8)
        Me.TabPage1.Controls.Add(Me.Label17)
        Me.TabPage1.Controls.Add(Me.DPO)
        Me.TabPage1.Controls.Add(Me.Label10)
        Me.TabPage1.Controls.Add(Me.ZIRO2)
        Me.TabPage1.Controls.Add(Me.POZIV2_2)
        Me.TabPage1.Controls.Add(Me.PRIMAOC_2)
        Me.TabPage1.Controls.Add(Me.Label12)
        Me.TabPage1.Controls.Add(Me.Label16)
        Me.TabPage1.Controls.Add(Me.POZIV2_1)
        Me.TabPage1.Controls.Add(Me.DATUMMESTO)
        Me.TabPage1.Controls.Add(Me.VALUTA)
        Me.TabPage1.Controls.Add(Me.POZIV1_2)
        Me.TabPage1.Controls.Add(Me.SIFRA)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.POZIV1_1)
        Me.TabPage1.Controls.Add(Me.ZIRO1)
        Me.TabPage1.Controls.Add(Me.Label15)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(984, 352)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "TabPage1"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(140, 324)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(136, 16)
        Me.Label6.TabIndex = 196
        Me.Label6.Text = "место и датум пријема"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'IZNOS
        '
        Me.IZNOS.Font = New System.Drawing.Font("Tahoma", 14.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.IZNOS.Location = New System.Drawing.Point(497, 47)
        Me.IZNOS.Name = "IZNOS"
        Me.IZNOS.Size = New System.Drawing.Size(176, 30)
        Me.IZNOS.TabIndex = 174
        Me.IZNOS.Tag = "IZNOS"
        Me.IZNOS.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'NAZIV_2
        '
        Me.NAZIV_2.Location = New System.Drawing.Point(15, 71)
        Me.NAZIV_2.Multiline = True
        Me.NAZIV_2.Name = "NAZIV_2"
        Me.NAZIV_2.Size = New System.Drawing.Size(312, 42)
        Me.NAZIV_2.TabIndex = 163
        Me.NAZIV_2.Tag = "NAZIV_2"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(17, 226)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(126, 16)
        Me.Label5.TabIndex = 185
        Me.Label5.Text = "прималац"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(17, 137)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(96, 16)
        Me.Label4.TabIndex = 184
        Me.Label4.Text = "сврха уплате"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(17, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 16)
        Me.Label3.TabIndex = 183
        Me.Label3.Text = "платилац"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(204, Byte))
        Me.Label7.Location = New System.Drawing.Point(503, 15)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(168, 24)
        Me.Label7.TabIndex = 186
        Me.Label7.Text = "НАЛОГ ЗА ПРЕНОС"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox1.Location = New System.Drawing.Point(353, 29)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(4, 304)
        Me.GroupBox1.TabIndex = 182
        Me.GroupBox1.TabStop = False
        '
        'SVRHA_2
        '
        Me.SVRHA_2.Location = New System.Drawing.Point(15, 155)
        Me.SVRHA_2.Multiline = True
        Me.SVRHA_2.Name = "SVRHA_2"
        Me.SVRHA_2.Size = New System.Drawing.Size(312, 42)
        Me.SVRHA_2.TabIndex = 165
        Me.SVRHA_2.Tag = "SVRHA_2"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(377, 23)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(48, 16)
        Me.Label8.TabIndex = 187
        Me.Label8.Text = "шифра"
        '
        'Label17
        '
        Me.Label17.Location = New System.Drawing.Point(431, 35)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 16)
        Me.Label17.TabIndex = 195
        Me.Label17.Text = "валута"
        '
        'DPO
        '
        Me.DPO.Location = New System.Drawing.Point(473, 317)
        Me.DPO.Name = "DPO"
        Me.DPO.Size = New System.Drawing.Size(80, 22)
        Me.DPO.TabIndex = 181
        Me.DPO.Tag = "DPO"
        Me.DPO.Visible = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(377, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(184, 16)
        Me.Label10.TabIndex = 188
        Me.Label10.Text = "рачун платиоца"
        '
        'ZIRO2
        '
        Me.ZIRO2.Location = New System.Drawing.Point(380, 215)
        Me.ZIRO2.Name = "ZIRO2"
        Me.ZIRO2.Size = New System.Drawing.Size(291, 22)
        Me.ZIRO2.TabIndex = 178
        Me.ZIRO2.Tag = "ZIRO2"
        '
        'POZIV2_2
        '
        Me.POZIV2_2.Location = New System.Drawing.Point(423, 257)
        Me.POZIV2_2.Name = "POZIV2_2"
        Me.POZIV2_2.Size = New System.Drawing.Size(250, 22)
        Me.POZIV2_2.TabIndex = 180
        Me.POZIV2_2.Tag = "POZIV2_2"
        '
        'PRIMAOC_2
        '
        Me.PRIMAOC_2.Enabled = False
        Me.PRIMAOC_2.Location = New System.Drawing.Point(15, 245)
        Me.PRIMAOC_2.Multiline = True
        Me.PRIMAOC_2.Name = "PRIMAOC_2"
        Me.PRIMAOC_2.Size = New System.Drawing.Size(312, 48)
        Me.PRIMAOC_2.TabIndex = 168
        Me.PRIMAOC_2.Tag = "PRIMAOC_2"
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(377, 196)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(160, 16)
        Me.Label12.TabIndex = 189
        Me.Label12.Text = "рачун примаоца"
        '
        'Label16
        '
        Me.Label16.Location = New System.Drawing.Point(377, 35)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(56, 16)
        Me.Label16.TabIndex = 192
        Me.Label16.Text = "плаћања"
        '
        'POZIV2_1
        '
        Me.POZIV2_1.Location = New System.Drawing.Point(377, 257)
        Me.POZIV2_1.Name = "POZIV2_1"
        Me.POZIV2_1.Size = New System.Drawing.Size(40, 22)
        Me.POZIV2_1.TabIndex = 179
        Me.POZIV2_1.Tag = "POZIV2_1"
        Me.POZIV2_1.Text = "97"
        '
        'DATUMMESTO
        '
        Me.DATUMMESTO.Location = New System.Drawing.Point(95, 299)
        Me.DATUMMESTO.Name = "DATUMMESTO"
        Me.DATUMMESTO.Size = New System.Drawing.Size(232, 22)
        Me.DATUMMESTO.TabIndex = 170
        Me.DATUMMESTO.Tag = "DATUMMESTO"
        '
        'VALUTA
        '
        Me.VALUTA.Location = New System.Drawing.Point(431, 53)
        Me.VALUTA.Name = "VALUTA"
        Me.VALUTA.Size = New System.Drawing.Size(40, 22)
        Me.VALUTA.TabIndex = 173
        Me.VALUTA.Tag = "Valuta"
        Me.VALUTA.Text = "дин."
        '
        'POZIV1_2
        '
        Me.POZIV1_2.Location = New System.Drawing.Point(423, 149)
        Me.POZIV1_2.Name = "POZIV1_2"
        Me.POZIV1_2.Size = New System.Drawing.Size(250, 22)
        Me.POZIV1_2.TabIndex = 177
        Me.POZIV1_2.Tag = "POZIV1_2"
        '
        'SIFRA
        '
        Me.SIFRA.Enabled = False
        Me.SIFRA.Location = New System.Drawing.Point(377, 53)
        Me.SIFRA.Name = "SIFRA"
        Me.SIFRA.Size = New System.Drawing.Size(40, 22)
        Me.SIFRA.TabIndex = 172
        Me.SIFRA.Tag = "SIFRA"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(377, 131)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(218, 16)
        Me.Label14.TabIndex = 190
        Me.Label14.Text = "модел и позив на број(задужење)"
        '
        'POZIV1_1
        '
        Me.POZIV1_1.Location = New System.Drawing.Point(377, 149)
        Me.POZIV1_1.Name = "POZIV1_1"
        Me.POZIV1_1.Size = New System.Drawing.Size(40, 22)
        Me.POZIV1_1.TabIndex = 176
        Me.POZIV1_1.Tag = "POZIV1_1"
        Me.POZIV1_1.Text = "97"
        '
        'ZIRO1
        '
        Me.ZIRO1.Location = New System.Drawing.Point(377, 107)
        Me.ZIRO1.Name = "ZIRO1"
        Me.ZIRO1.Size = New System.Drawing.Size(294, 22)
        Me.ZIRO1.TabIndex = 175
        Me.ZIRO1.Tag = "ZIRO1"
        '
        'Label15
        '
        Me.Label15.Location = New System.Drawing.Point(377, 239)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(218, 16)
        Me.Label15.TabIndex = 191
        Me.Label15.Text = "модел и позив на број(одобрење)"
        '
        'TabPage2
        '
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(984, 352)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "TabPage2"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(764, 267)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(136, 16)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "NBS IPS QRcode"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(707, 258)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(234, 6)
        Me.GroupBox2.TabIndex = 230
        Me.GroupBox2.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Location = New System.Drawing.Point(0, -144)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(900, 6)
        Me.GroupBox3.TabIndex = 122
        Me.GroupBox3.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Location = New System.Drawing.Point(707, 285)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(234, 6)
        Me.GroupBox4.TabIndex = 231
        Me.GroupBox4.TabStop = False
        '
        'GroupBox5
        '
        Me.GroupBox5.Location = New System.Drawing.Point(0, -144)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(900, 6)
        Me.GroupBox5.TabIndex = 122
        Me.GroupBox5.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(697, 14)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(260, 233)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 197
        Me.PictureBox1.TabStop = False
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(697, 309)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(260, 23)
        Me.Button1.TabIndex = 232
        Me.Button1.Text = "Štampaj"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'frmVirman
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(992, 378)
        Me.Controls.Add(Me.TabControl1)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.Name = "frmVirman"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents IZNOS As System.Windows.Forms.TextBox
    Friend WithEvents NAZIV_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SVRHA_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents DPO As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents ZIRO2 As System.Windows.Forms.TextBox
    Friend WithEvents POZIV2_2 As System.Windows.Forms.TextBox
    Friend WithEvents PRIMAOC_2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents POZIV2_1 As System.Windows.Forms.TextBox
    Friend WithEvents DATUMMESTO As System.Windows.Forms.TextBox
    Friend WithEvents VALUTA As System.Windows.Forms.TextBox
    Friend WithEvents POZIV1_2 As System.Windows.Forms.TextBox
    Friend WithEvents SIFRA As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents POZIV1_1 As System.Windows.Forms.TextBox
    Friend WithEvents ZIRO1 As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button1 As Button
    Friend WithEvents PrintDialog1 As PrintDialog
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
End Class
