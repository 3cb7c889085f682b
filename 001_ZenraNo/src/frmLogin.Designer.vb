<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtKorisnik = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtLozinka = New System.Windows.Forms.TextBox()
        Me.cmdPrijava = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Korisničko ime"
        '
        'txtKorisnik
        '
        Me.txtKorisnik.Location = New System.Drawing.Point(110, 12)
        Me.txtKorisnik.Name = "txtKorisnik"
        Me.txtKorisnik.Size = New System.Drawing.Size(180, 20)
        Me.txtKorisnik.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 45)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Lozinka"
        '
        'txtLozinka
        '
        Me.txtLozinka.Location = New System.Drawing.Point(110, 42)
        Me.txtLozinka.Name = "txtLozinka"
        Me.txtLozinka.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtLozinka.Size = New System.Drawing.Size(180, 20)
        Me.txtLozinka.TabIndex = 1
        '
        'cmdPrijava
        '
        Me.cmdPrijava.Location = New System.Drawing.Point(134, 78)
        Me.cmdPrijava.Name = "cmdPrijava"
        Me.cmdPrijava.Size = New System.Drawing.Size(75, 25)
        Me.cmdPrijava.TabIndex = 2
        Me.cmdPrijava.Text = "Prijava"
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button1.Location = New System.Drawing.Point(215, 78)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 25)
        Me.Button1.TabIndex = 3
        Me.Button1.Text = "Otkaži"
        '
        'frmLogin
        '
        Me.AcceptButton = Me.cmdPrijava
        Me.CancelButton = Me.Button1
        Me.ClientSize = New System.Drawing.Size(304, 115)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtKorisnik)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.txtLozinka)
        Me.Controls.Add(Me.cmdPrijava)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "LPFR manager - prijava"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtKorisnik As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtLozinka As System.Windows.Forms.TextBox
    Friend WithEvents cmdPrijava As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
End Class
