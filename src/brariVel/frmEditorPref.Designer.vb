Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEditorPref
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEditorPref))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.List_Languages = New System.Windows.Forms.CheckedListBox()
        Me.CheckBox_Spelling = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Pattern = New System.Windows.Forms.CheckBox()
        Me.CheckBox_FontColor = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Underline = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Italic = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Bold = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'OK_Button
        '
        resources.ApplyResources(Me.OK_Button, "OK_Button")
        Me.OK_Button.Name = "OK_Button"
        '
        'Cancel_Button
        '
        resources.ApplyResources(Me.Cancel_Button, "Cancel_Button")
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Name = "Cancel_Button"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.MsgText, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'MsgText
        '
        resources.ApplyResources(Me.MsgText, "MsgText")
        Me.TableLayoutPanel2.SetColumnSpan(Me.MsgText, 2)
        Me.MsgText.Name = "MsgText"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel1, 2)
        Me.Panel1.Controls.Add(Me.GroupBox1)
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Spelling)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Pattern)
        Me.GroupBox1.Controls.Add(Me.CheckBox_FontColor)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Underline)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Italic)
        Me.GroupBox1.Controls.Add(Me.CheckBox_Bold)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.List_Languages)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'List_Languages
        '
        resources.ApplyResources(Me.List_Languages, "List_Languages")
        Me.List_Languages.FormattingEnabled = True
        Me.List_Languages.Name = "List_Languages"
        '
        'CheckBox_Spelling
        '
        resources.ApplyResources(Me.CheckBox_Spelling, "CheckBox_Spelling")
        Me.CheckBox_Spelling.Name = "CheckBox_Spelling"
        Me.CheckBox_Spelling.UseVisualStyleBackColor = True
        '
        'CheckBox_Pattern
        '
        resources.ApplyResources(Me.CheckBox_Pattern, "CheckBox_Pattern")
        Me.CheckBox_Pattern.Name = "CheckBox_Pattern"
        Me.CheckBox_Pattern.UseVisualStyleBackColor = True
        '
        'CheckBox_FontColor
        '
        resources.ApplyResources(Me.CheckBox_FontColor, "CheckBox_FontColor")
        Me.CheckBox_FontColor.Name = "CheckBox_FontColor"
        Me.CheckBox_FontColor.UseVisualStyleBackColor = True
        '
        'CheckBox_Underline
        '
        resources.ApplyResources(Me.CheckBox_Underline, "CheckBox_Underline")
        Me.CheckBox_Underline.Name = "CheckBox_Underline"
        Me.CheckBox_Underline.UseVisualStyleBackColor = True
        '
        'CheckBox_Italic
        '
        resources.ApplyResources(Me.CheckBox_Italic, "CheckBox_Italic")
        Me.CheckBox_Italic.Name = "CheckBox_Italic"
        Me.CheckBox_Italic.UseVisualStyleBackColor = True
        '
        'CheckBox_Bold
        '
        resources.ApplyResources(Me.CheckBox_Bold, "CheckBox_Bold")
        Me.CheckBox_Bold.Name = "CheckBox_Bold"
        Me.CheckBox_Bold.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = Global.My.Resources.Branding
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmEditorPref
        '
        Me.AcceptButton = Me.OK_Button
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEditorPref"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MsgText As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox_Underline As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Italic As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Bold As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox_FontColor As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Pattern As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Spelling As System.Windows.Forms.CheckBox
    Friend WithEvents List_Languages As System.Windows.Forms.CheckedListBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

End Class
End Namespace
