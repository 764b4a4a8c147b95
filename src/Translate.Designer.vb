<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Translate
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Translate))
        Me.Button1 = New System.Windows.Forms.Button()
        Me.btn_German = New System.Windows.Forms.Button()
        Me.btn_French = New System.Windows.Forms.Button()
        Me.btn_Spanish = New System.Windows.Forms.Button()
        Me.btn_English = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.White
        Me.Button1.BackgroundImage = My.Resources.Resources.italian
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button1.Location = New System.Drawing.Point(3, 304)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(221, 149)
        Me.Button1.TabIndex = 5
        Me.Button1.UseVisualStyleBackColor = False
        '
        'btn_German
        '
        Me.btn_German.BackColor = System.Drawing.Color.White
        Me.btn_German.BackgroundImage = My.Resources.Resources.German
        Me.btn_German.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_German.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_German.Location = New System.Drawing.Point(3, 158)
        Me.btn_German.Name = "btn_German"
        Me.btn_German.Size = New System.Drawing.Size(221, 140)
        Me.btn_German.TabIndex = 4
        Me.btn_German.UseVisualStyleBackColor = False
        '
        'btn_French
        '
        Me.btn_French.BackColor = System.Drawing.Color.White
        Me.btn_French.BackgroundImage = My.Resources.Resources.French
        Me.btn_French.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_French.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_French.Location = New System.Drawing.Point(230, 158)
        Me.btn_French.Name = "btn_French"
        Me.btn_French.Size = New System.Drawing.Size(219, 140)
        Me.btn_French.TabIndex = 3
        Me.btn_French.UseVisualStyleBackColor = False
        '
        'btn_Spanish
        '
        Me.btn_Spanish.BackColor = System.Drawing.Color.White
        Me.btn_Spanish.BackgroundImage = My.Resources.Resources.Spanish
        Me.btn_Spanish.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_Spanish.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_Spanish.Location = New System.Drawing.Point(230, 3)
        Me.btn_Spanish.Name = "btn_Spanish"
        Me.btn_Spanish.Size = New System.Drawing.Size(219, 149)
        Me.btn_Spanish.TabIndex = 2
        Me.btn_Spanish.UseVisualStyleBackColor = False
        '
        'btn_English
        '
        Me.btn_English.BackColor = System.Drawing.Color.White
        Me.btn_English.BackgroundImage = My.Resources.Resources.English
        Me.btn_English.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btn_English.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btn_English.Location = New System.Drawing.Point(3, 3)
        Me.btn_English.Name = "btn_English"
        Me.btn_English.Size = New System.Drawing.Size(221, 149)
        Me.btn_English.TabIndex = 1
        Me.btn_English.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(255, 369)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(166, 22)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "Choose a language"
        '
        'Translate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(460, 464)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.btn_German)
        Me.Controls.Add(Me.btn_French)
        Me.Controls.Add(Me.btn_Spanish)
        Me.Controls.Add(Me.btn_English)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Translate"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Choose a language - Pod to PC"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btn_English As System.Windows.Forms.Button
    Friend WithEvents btn_Spanish As System.Windows.Forms.Button
    Friend WithEvents btn_French As System.Windows.Forms.Button
    Friend WithEvents btn_German As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
