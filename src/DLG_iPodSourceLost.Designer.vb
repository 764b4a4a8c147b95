<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DLG_iPodSourceLost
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
        Me.btn_Retry = New System.Windows.Forms.Button
        Me.btn_Skip = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'btn_Retry
        '
        Me.btn_Retry.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Retry.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.btn_Retry.Location = New System.Drawing.Point(196, 97)
        Me.btn_Retry.Name = "btn_Retry"
        Me.btn_Retry.Size = New System.Drawing.Size(75, 23)
        Me.btn_Retry.TabIndex = 0
        Me.btn_Retry.Text = "Retry"
        Me.btn_Retry.UseVisualStyleBackColor = True
        '
        'btn_Skip
        '
        Me.btn_Skip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btn_Skip.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btn_Skip.Location = New System.Drawing.Point(277, 97)
        Me.btn_Skip.Name = "btn_Skip"
        Me.btn_Skip.Size = New System.Drawing.Size(75, 23)
        Me.btn_Skip.TabIndex = 1
        Me.btn_Skip.Text = "Skip"
        Me.btn_Skip.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(340, 80)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Pod to PC cannot find this track on the iPod." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please make sure the iPod is still connected, then press Retry."
        '
        'DLG_iPodSourceLost
        '
        Me.AcceptButton = Me.btn_Retry
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btn_Skip
        Me.ClientSize = New System.Drawing.Size(364, 132)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btn_Skip)
        Me.Controls.Add(Me.btn_Retry)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DLG_iPodSourceLost"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "iPod Track Not Found - Pod to PC"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_Retry As System.Windows.Forms.Button
    Friend WithEvents btn_Skip As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
