Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnmark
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
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Button_Remove = New System.Windows.Forms.Button()
        Me.Button_RemoveAll = New System.Windows.Forms.Button()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'ListBox1
        '
        Me.ListBox1.Location = New System.Drawing.Point(12, 12)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.ListBox1.Size = New System.Drawing.Size(200, 160)
        Me.ListBox1.TabIndex = 0
        '
        'Button_Remove
        '
        Me.Button_Remove.Location = New System.Drawing.Point(224, 12)
        Me.Button_Remove.Name = "Button_Remove"
        Me.Button_Remove.Size = New System.Drawing.Size(110, 25)
        Me.Button_Remove.TabIndex = 1
        '
        'Button_RemoveAll
        '
        Me.Button_RemoveAll.Location = New System.Drawing.Point(224, 43)
        Me.Button_RemoveAll.Name = "Button_RemoveAll"
        Me.Button_RemoveAll.Size = New System.Drawing.Size(110, 25)
        Me.Button_RemoveAll.TabIndex = 2
        '
        'OK_Button
        '
        Me.OK_Button.Location = New System.Drawing.Point(224, 147)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(110, 25)
        Me.OK_Button.TabIndex = 3
        '
        'MsgText
        '
        Me.MsgText.Location = New System.Drawing.Point(12, 180)
        Me.MsgText.Name = "MsgText"
        Me.MsgText.Size = New System.Drawing.Size(322, 30)
        Me.MsgText.TabIndex = 4
        '
        'frmUnmark
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(346, 220)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Button_Remove)
        Me.Controls.Add(Me.Button_RemoveAll)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.MsgText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUnmark"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Button_Remove As System.Windows.Forms.Button
    Friend WithEvents Button_RemoveAll As System.Windows.Forms.Button
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents MsgText As System.Windows.Forms.Label
End Class
End Namespace
