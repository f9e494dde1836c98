Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDemoMsg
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
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Button_Accept = New System.Windows.Forms.Button()
        Me.Button_Decline = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Location = New System.Drawing.Point(12, 12)
        Me.RichTextBox1.Size = New System.Drawing.Size(420, 180)
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.TabIndex = 2
        '
        'Button_Accept
        '
        Me.Button_Accept.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_Accept.Location = New System.Drawing.Point(250, 204)
        Me.Button_Accept.Size = New System.Drawing.Size(85, 27)
        Me.Button_Accept.Name = "Button_Accept"
        Me.Button_Accept.TabIndex = 0
        Me.Button_Accept.Text = "I Accept"
        '
        'Button_Decline
        '
        Me.Button_Decline.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Decline.Location = New System.Drawing.Point(347, 204)
        Me.Button_Decline.Size = New System.Drawing.Size(85, 27)
        Me.Button_Decline.Name = "Button_Decline"
        Me.Button_Decline.TabIndex = 1
        Me.Button_Decline.Text = "Decline"
        '
        'frmDemoMsg
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AcceptButton = Me.Button_Accept
        Me.CancelButton = Me.Button_Decline
        Me.ClientSize = New System.Drawing.Size(444, 243)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDemoMsg"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Evaluation Terms"
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Button_Accept)
        Me.Controls.Add(Me.Button_Decline)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Button_Accept As System.Windows.Forms.Button
    Friend WithEvents Button_Decline As System.Windows.Forms.Button
End Class
End Namespace
