<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LayerOptions
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.txtLayers = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'txtLayers
        '
        Me.txtLayers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtLayers.Multiline = True
        Me.txtLayers.Name = "txtLayers"
        Me.txtLayers.ReadOnly = True
        Me.txtLayers.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtLayers.TabIndex = 0
        '
        'LayerOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtLayers)
        Me.Name = "LayerOptions"
        Me.Size = New System.Drawing.Size(407, 237)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLayers As System.Windows.Forms.TextBox
End Class
