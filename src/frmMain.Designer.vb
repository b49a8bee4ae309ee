Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox
    Friend WithEvents cmdContinue As System.Windows.Forms.Button
    Friend WithEvents lblSerial As System.Windows.Forms.Label
    Friend WithEvents lblCaseSenstive As System.Windows.Forms.Label
    Friend WithEvents cmdQuit As System.Windows.Forms.Button
    Friend WithEvents lblInstallation As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.lblInstallation = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.txtSerial = New System.Windows.Forms.TextBox
        Me.lblSerial = New System.Windows.Forms.Label
        Me.cmdContinue = New System.Windows.Forms.Button
        Me.lblCaseSenstive = New System.Windows.Forms.Label
        Me.cmdQuit = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblInstallation
        '
        Me.lblInstallation.Location = New System.Drawing.Point(8, 8)
        Me.lblInstallation.Name = "lblInstallation"
        Me.lblInstallation.Size = New System.Drawing.Size(288, 32)
        Me.lblInstallation.TabIndex = 0
        Me.lblInstallation.Text = "Welcome To The Installation of LectureRecord 2005 Settings && Data Files"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtSerial)
        Me.GroupBox1.Controls.Add(Me.lblSerial)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(312, 48)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Serial"
        '
        'txtSerial
        '
        Me.txtSerial.Location = New System.Drawing.Point(112, 16)
        Me.txtSerial.Name = "txtSerial"
        Me.txtSerial.Size = New System.Drawing.Size(152, 20)
        Me.txtSerial.TabIndex = 1
        Me.txtSerial.Text = ""
        '
        'lblSerial
        '
        Me.lblSerial.Location = New System.Drawing.Point(8, 16)
        Me.lblSerial.Name = "lblSerial"
        Me.lblSerial.Size = New System.Drawing.Size(128, 24)
        Me.lblSerial.TabIndex = 0
        Me.lblSerial.Text = "Please Enter Serial:"
        '
        'cmdContinue
        '
        Me.cmdContinue.Location = New System.Drawing.Point(240, 112)
        Me.cmdContinue.Name = "cmdContinue"
        Me.cmdContinue.Size = New System.Drawing.Size(80, 24)
        Me.cmdContinue.TabIndex = 3
        Me.cmdContinue.Text = "Continue.."
        '
        'lblCaseSenstive
        '
        Me.lblCaseSenstive.Location = New System.Drawing.Point(144, 40)
        Me.lblCaseSenstive.Name = "lblCaseSenstive"
        Me.lblCaseSenstive.Size = New System.Drawing.Size(144, 16)
        Me.lblCaseSenstive.TabIndex = 4
        Me.lblCaseSenstive.Text = "CASE SENSTIVE"
        '
        'cmdQuit
        '
        Me.cmdQuit.Location = New System.Drawing.Point(8, 112)
        Me.cmdQuit.Name = "cmdQuit"
        Me.cmdQuit.TabIndex = 5
        Me.cmdQuit.Text = "Quit"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(330, 144)
        Me.Controls.Add(Me.cmdQuit)
        Me.Controls.Add(Me.lblCaseSenstive)
        Me.Controls.Add(Me.cmdContinue)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblInstallation)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmMain"
        Me.Text = "LectureRecord 2005 Installation"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
