<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LicenseForm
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
        Me.grpInstallCode = New System.Windows.Forms.GroupBox()
        Me.txtInstallCode = New System.Windows.Forms.TextBox()
        Me.btnInstallCopy = New System.Windows.Forms.Button()
        Me.grpUnlockCode = New System.Windows.Forms.GroupBox()
        Me.txtUnlockCode = New System.Windows.Forms.TextBox()
        Me.btnUnlockPaste = New System.Windows.Forms.Button()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnRegister = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCopyLink = New System.Windows.Forms.Button()
        Me.grpInstallCode.SuspendLayout()
        Me.grpUnlockCode.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpInstallCode
        '
        Me.grpInstallCode.Controls.Add(Me.txtInstallCode)
        Me.grpInstallCode.Controls.Add(Me.btnInstallCopy)
        Me.grpInstallCode.Location = New System.Drawing.Point(12, 90)
        Me.grpInstallCode.Name = "grpInstallCode"
        Me.grpInstallCode.Size = New System.Drawing.Size(546, 46)
        Me.grpInstallCode.TabIndex = 0
        Me.grpInstallCode.TabStop = False
        Me.grpInstallCode.Text = "Installation Code"
        '
        'txtInstallCode
        '
        Me.txtInstallCode.Location = New System.Drawing.Point(5, 19)
        Me.txtInstallCode.Name = "txtInstallCode"
        Me.txtInstallCode.Size = New System.Drawing.Size(475, 20)
        Me.txtInstallCode.TabIndex = 1
        '
        'btnInstallCopy
        '
        Me.btnInstallCopy.Location = New System.Drawing.Point(486, 17)
        Me.btnInstallCopy.Name = "btnInstallCopy"
        Me.btnInstallCopy.Size = New System.Drawing.Size(54, 23)
        Me.btnInstallCopy.TabIndex = 0
        Me.btnInstallCopy.Text = ">>>"
        Me.btnInstallCopy.UseVisualStyleBackColor = True
        '
        'grpUnlockCode
        '
        Me.grpUnlockCode.Controls.Add(Me.txtUnlockCode)
        Me.grpUnlockCode.Controls.Add(Me.btnUnlockPaste)
        Me.grpUnlockCode.Location = New System.Drawing.Point(12, 152)
        Me.grpUnlockCode.Name = "grpUnlockCode"
        Me.grpUnlockCode.Size = New System.Drawing.Size(546, 46)
        Me.grpUnlockCode.TabIndex = 1
        Me.grpUnlockCode.TabStop = False
        Me.grpUnlockCode.Text = "Unlock Code"
        '
        'txtUnlockCode
        '
        Me.txtUnlockCode.Location = New System.Drawing.Point(5, 18)
        Me.txtUnlockCode.Name = "txtUnlockCode"
        Me.txtUnlockCode.Size = New System.Drawing.Size(475, 20)
        Me.txtUnlockCode.TabIndex = 1
        '
        'btnUnlockPaste
        '
        Me.btnUnlockPaste.Location = New System.Drawing.Point(486, 15)
        Me.btnUnlockPaste.Name = "btnUnlockPaste"
        Me.btnUnlockPaste.Size = New System.Drawing.Size(54, 23)
        Me.btnUnlockPaste.TabIndex = 0
        Me.btnUnlockPaste.Text = "<<<"
        Me.btnUnlockPaste.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Location = New System.Drawing.Point(12, 212)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(86, 32)
        Me.btnExit.TabIndex = 2
        Me.btnExit.Text = "Exit"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnRegister
        '
        Me.btnRegister.Location = New System.Drawing.Point(472, 212)
        Me.btnRegister.Name = "btnRegister"
        Me.btnRegister.Size = New System.Drawing.Size(86, 32)
        Me.btnRegister.TabIndex = 3
        Me.btnRegister.Text = "Register"
        Me.btnRegister.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(18, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(348, 13)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "This product is not currently licensed.To purchase a license please visit :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(18, 74)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 42)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(425, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "https://www.telsatra.co.uk/campaigns/telsatra-cad-checker-activation-code-request-f" & _
            "orm"
        '
        'btnCopyLink
        '
        Me.btnCopyLink.Location = New System.Drawing.Point(487, 37)
        Me.btnCopyLink.Name = "btnCopyLink"
        Me.btnCopyLink.Size = New System.Drawing.Size(75, 23)
        Me.btnCopyLink.TabIndex = 7
        Me.btnCopyLink.Text = "Copy Link"
        Me.btnCopyLink.UseVisualStyleBackColor = True
        '
        'LicenseForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(570, 260)
        Me.Controls.Add(Me.btnCopyLink)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnRegister)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.grpUnlockCode)
        Me.Controls.Add(Me.grpInstallCode)
        Me.Name = "LicenseForm"
        Me.Text = "License Form"
        Me.grpInstallCode.ResumeLayout(False)
        Me.grpInstallCode.PerformLayout()
        Me.grpUnlockCode.ResumeLayout(False)
        Me.grpUnlockCode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents grpInstallCode As System.Windows.Forms.GroupBox
    Friend WithEvents grpUnlockCode As System.Windows.Forms.GroupBox
    Friend WithEvents txtInstallCode As System.Windows.Forms.TextBox
    Friend WithEvents btnInstallCopy As System.Windows.Forms.Button
    Friend WithEvents txtUnlockCode As System.Windows.Forms.TextBox
    Friend WithEvents btnUnlockPaste As System.Windows.Forms.Button
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnRegister As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCopyLink As System.Windows.Forms.Button
End Class
