<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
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
        Me.tabCC = New System.Windows.Forms.TabPage()
        Me.chkEditData = New System.Windows.Forms.CheckBox()
        Me.chkTextHeightWithScales = New System.Windows.Forms.CheckBox()
        Me.chkXRefs = New System.Windows.Forms.CheckBox()
        Me.cmdNewFile = New System.Windows.Forms.Button()
        Me.cmdReportsFolder = New System.Windows.Forms.Button()
        Me.cmdOpenFile = New System.Windows.Forms.Button()
        Me.txtMaxErrors = New System.Windows.Forms.TextBox()
        Me.txtReportsFolder = New System.Windows.Forms.TextBox()
        Me.txtConfigFile = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdOK = New System.Windows.Forms.Button()
        Me.SaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.FolderBrowserDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.TabControl1.SuspendLayout()
        Me.tabCC.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.tabCC)
        Me.TabControl1.Location = New System.Drawing.Point(9, 10)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(415, 263)
        Me.TabControl1.TabIndex = 0
        '
        'tabCC
        '
        Me.tabCC.AutoScroll = True
        Me.tabCC.Controls.Add(Me.chkEditData)
        Me.tabCC.Controls.Add(Me.chkTextHeightWithScales)
        Me.tabCC.Controls.Add(Me.chkXRefs)
        Me.tabCC.Controls.Add(Me.cmdNewFile)
        Me.tabCC.Controls.Add(Me.cmdReportsFolder)
        Me.tabCC.Controls.Add(Me.cmdOpenFile)
        Me.tabCC.Controls.Add(Me.txtMaxErrors)
        Me.tabCC.Controls.Add(Me.txtReportsFolder)
        Me.tabCC.Controls.Add(Me.txtConfigFile)
        Me.tabCC.Controls.Add(Me.Label2)
        Me.tabCC.Controls.Add(Me.Label4)
        Me.tabCC.Controls.Add(Me.Label1)
        Me.tabCC.Location = New System.Drawing.Point(4, 22)
        Me.tabCC.Margin = New System.Windows.Forms.Padding(2)
        Me.tabCC.Name = "tabCC"
        Me.tabCC.Padding = New System.Windows.Forms.Padding(2)
        Me.tabCC.Size = New System.Drawing.Size(407, 237)
        Me.tabCC.TabIndex = 0
        Me.tabCC.Text = "CAD Checker"
        Me.tabCC.UseVisualStyleBackColor = True
        '
        'chkEditData
        '
        Me.chkEditData.AutoSize = True
        Me.chkEditData.Location = New System.Drawing.Point(19, 145)
        Me.chkEditData.Name = "chkEditData"
        Me.chkEditData.Size = New System.Drawing.Size(70, 17)
        Me.chkEditData.TabIndex = 7
        Me.chkEditData.Text = "Edit Data"
        Me.chkEditData.UseVisualStyleBackColor = True
        '
        'chkTextHeightWithScales
        '
        Me.chkTextHeightWithScales.AutoSize = True
        Me.chkTextHeightWithScales.Location = New System.Drawing.Point(19, 121)
        Me.chkTextHeightWithScales.Name = "chkTextHeightWithScales"
        Me.chkTextHeightWithScales.Size = New System.Drawing.Size(291, 17)
        Me.chkTextHeightWithScales.TabIndex = 6
        Me.chkTextHeightWithScales.Text = "Use Title block scale factor when checking text heights."
        Me.chkTextHeightWithScales.UseVisualStyleBackColor = True
        '
        'chkXRefs
        '
        Me.chkXRefs.AutoSize = True
        Me.chkXRefs.Location = New System.Drawing.Point(19, 99)
        Me.chkXRefs.Margin = New System.Windows.Forms.Padding(2)
        Me.chkXRefs.Name = "chkXRefs"
        Me.chkXRefs.Size = New System.Drawing.Size(89, 17)
        Me.chkXRefs.TabIndex = 5
        Me.chkXRefs.Text = "Check XRefs"
        Me.chkXRefs.UseVisualStyleBackColor = True
        '
        'cmdNewFile
        '
        Me.cmdNewFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdNewFile.Location = New System.Drawing.Point(354, 14)
        Me.cmdNewFile.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdNewFile.Name = "cmdNewFile"
        Me.cmdNewFile.Size = New System.Drawing.Size(49, 22)
        Me.cmdNewFile.TabIndex = 4
        Me.cmdNewFile.Text = "New"
        Me.cmdNewFile.UseVisualStyleBackColor = True
        '
        'cmdReportsFolder
        '
        Me.cmdReportsFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdReportsFolder.Location = New System.Drawing.Point(301, 38)
        Me.cmdReportsFolder.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdReportsFolder.Name = "cmdReportsFolder"
        Me.cmdReportsFolder.Size = New System.Drawing.Size(49, 22)
        Me.cmdReportsFolder.TabIndex = 4
        Me.cmdReportsFolder.Text = "Select"
        Me.cmdReportsFolder.UseVisualStyleBackColor = True
        '
        'cmdOpenFile
        '
        Me.cmdOpenFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOpenFile.Location = New System.Drawing.Point(301, 14)
        Me.cmdOpenFile.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdOpenFile.Name = "cmdOpenFile"
        Me.cmdOpenFile.Size = New System.Drawing.Size(49, 22)
        Me.cmdOpenFile.TabIndex = 4
        Me.cmdOpenFile.Text = "Open"
        Me.cmdOpenFile.UseVisualStyleBackColor = True
        '
        'txtMaxErrors
        '
        Me.txtMaxErrors.Location = New System.Drawing.Point(110, 64)
        Me.txtMaxErrors.Margin = New System.Windows.Forms.Padding(2)
        Me.txtMaxErrors.Name = "txtMaxErrors"
        Me.txtMaxErrors.Size = New System.Drawing.Size(76, 20)
        Me.txtMaxErrors.TabIndex = 3
        '
        'txtReportsFolder
        '
        Me.txtReportsFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtReportsFolder.Location = New System.Drawing.Point(110, 40)
        Me.txtReportsFolder.Margin = New System.Windows.Forms.Padding(2)
        Me.txtReportsFolder.Name = "txtReportsFolder"
        Me.txtReportsFolder.ReadOnly = True
        Me.txtReportsFolder.Size = New System.Drawing.Size(187, 20)
        Me.txtReportsFolder.TabIndex = 2
        Me.txtReportsFolder.Text = "C:\Program Files\Telsatra\CAD Checker 2022\Reports"
        '
        'txtConfigFile
        '
        Me.txtConfigFile.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtConfigFile.Location = New System.Drawing.Point(110, 16)
        Me.txtConfigFile.Margin = New System.Windows.Forms.Padding(2)
        Me.txtConfigFile.Name = "txtConfigFile"
        Me.txtConfigFile.ReadOnly = True
        Me.txtConfigFile.Size = New System.Drawing.Size(187, 20)
        Me.txtConfigFile.TabIndex = 2
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(16, 66)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Max Errors"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 43)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Reports Folder"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 19)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Configuration File"
        '
        'cmdCancel
        '
        Me.cmdCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.cmdCancel.Location = New System.Drawing.Point(349, 277)
        Me.cmdCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 1
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdOK
        '
        Me.cmdOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdOK.Location = New System.Drawing.Point(270, 277)
        Me.cmdOK.Margin = New System.Windows.Forms.Padding(2)
        Me.cmdOK.Name = "cmdOK"
        Me.cmdOK.Size = New System.Drawing.Size(75, 23)
        Me.cmdOK.TabIndex = 1
        Me.cmdOK.Text = "OK"
        Me.cmdOK.UseVisualStyleBackColor = True
        '
        'SaveFileDialog
        '
        Me.SaveFileDialog.DefaultExt = "*.cco"
        Me.SaveFileDialog.FileName = "options.cco"
        Me.SaveFileDialog.Filter = "CAD Checker Options|*.cco"
        Me.SaveFileDialog.OverwritePrompt = False
        Me.SaveFileDialog.Title = "Save Options File"
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.DefaultExt = "*.cco"
        Me.OpenFileDialog.FileName = "options.cco"
        Me.OpenFileDialog.Filter = "CAD Checker options|*.cco"
        Me.OpenFileDialog.Title = "Open Options File"
        '
        'FolderBrowserDialog
        '
        Me.FolderBrowserDialog.ShowNewFolderButton = False
        '
        'OptionsForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(433, 309)
        Me.Controls.Add(Me.cmdOK)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.TabControl1)
        Me.DoubleBuffered = True
        Me.HelpButton = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "OptionsForm"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CAD Checker Options"
        Me.TabControl1.ResumeLayout(False)
        Me.tabCC.ResumeLayout(False)
        Me.tabCC.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Private WithEvents SaveFileDialog As System.Windows.Forms.SaveFileDialog
    Private WithEvents TabControl1 As TabControl
    Private WithEvents tabCC As TabPage
    Private WithEvents cmdOpenFile As Button
    Private WithEvents txtMaxErrors As TextBox
    Private WithEvents txtConfigFile As TextBox
    Private WithEvents Label2 As Label
    Private WithEvents Label1 As Label
    Private WithEvents chkXRefs As CheckBox
    Private WithEvents cmdNewFile As Button
    Private WithEvents cmdCancel As Button
    Private WithEvents cmdOK As Button
    Private WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Private WithEvents cmdReportsFolder As Button
    Private WithEvents txtReportsFolder As TextBox
    Private WithEvents Label4 As Label
    Private WithEvents FolderBrowserDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents chkTextHeightWithScales As CheckBox
    Friend WithEvents chkEditData As CheckBox
End Class
