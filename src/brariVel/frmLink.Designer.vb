Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLink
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLink))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.Button_Selective = New System.Windows.Forms.RadioButton()
        Me.Button_All = New System.Windows.Forms.RadioButton()
        Me.Button_ChgToLinkEmbed = New System.Windows.Forms.RadioButton()
        Me.Button_ChgToLink = New System.Windows.Forms.RadioButton()
        Me.Button_ChgToEmbed = New System.Windows.Forms.RadioButton()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button_ChgLinkEmbed = New System.Windows.Forms.RadioButton()
        Me.Button_ChgEmbed = New System.Windows.Forms.RadioButton()
        Me.Button_ChgLink = New System.Windows.Forms.RadioButton()
        Me.Button_NewFolder = New System.Windows.Forms.Button()
        Me.TextBox_NewFolder = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.cntLinked = New System.Windows.Forms.TextBox()
        Me.cntEmbedded = New System.Windows.Forms.TextBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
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
        'Button_Selective
        '
        resources.ApplyResources(Me.Button_Selective, "Button_Selective")
        Me.Button_Selective.Name = "Button_Selective"
        Me.Button_Selective.UseVisualStyleBackColor = True
        '
        'Button_All
        '
        resources.ApplyResources(Me.Button_All, "Button_All")
        Me.Button_All.Checked = True
        Me.Button_All.Name = "Button_All"
        Me.Button_All.TabStop = True
        Me.Button_All.UseVisualStyleBackColor = True
        '
        'Button_ChgToLinkEmbed
        '
        resources.ApplyResources(Me.Button_ChgToLinkEmbed, "Button_ChgToLinkEmbed")
        Me.Button_ChgToLinkEmbed.Name = "Button_ChgToLinkEmbed"
        Me.Button_ChgToLinkEmbed.TabStop = True
        Me.Button_ChgToLinkEmbed.UseVisualStyleBackColor = True
        '
        'Button_ChgToLink
        '
        resources.ApplyResources(Me.Button_ChgToLink, "Button_ChgToLink")
        Me.Button_ChgToLink.Name = "Button_ChgToLink"
        Me.Button_ChgToLink.TabStop = True
        Me.Button_ChgToLink.UseVisualStyleBackColor = True
        '
        'Button_ChgToEmbed
        '
        resources.ApplyResources(Me.Button_ChgToEmbed, "Button_ChgToEmbed")
        Me.Button_ChgToEmbed.Name = "Button_ChgToEmbed"
        Me.Button_ChgToEmbed.TabStop = True
        Me.Button_ChgToEmbed.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.MsgText, 0, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.TableLayoutPanel2.SetColumnSpan(Me.Panel2, 2)
        Me.Panel2.Controls.Add(Me.GroupBox5)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.Button_NewFolder)
        Me.Panel2.Controls.Add(Me.TextBox_NewFolder)
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.Button_ChgToLinkEmbed)
        Me.GroupBox5.Controls.Add(Me.Button_ChgToEmbed)
        Me.GroupBox5.Controls.Add(Me.Button_ChgToLink)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.Button_ChgLinkEmbed)
        Me.GroupBox3.Controls.Add(Me.Button_ChgEmbed)
        Me.GroupBox3.Controls.Add(Me.Button_ChgLink)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Button_ChgLinkEmbed
        '
        resources.ApplyResources(Me.Button_ChgLinkEmbed, "Button_ChgLinkEmbed")
        Me.Button_ChgLinkEmbed.Name = "Button_ChgLinkEmbed"
        Me.Button_ChgLinkEmbed.TabStop = True
        Me.Button_ChgLinkEmbed.UseVisualStyleBackColor = True
        '
        'Button_ChgEmbed
        '
        resources.ApplyResources(Me.Button_ChgEmbed, "Button_ChgEmbed")
        Me.Button_ChgEmbed.Name = "Button_ChgEmbed"
        Me.Button_ChgEmbed.TabStop = True
        Me.Button_ChgEmbed.UseVisualStyleBackColor = True
        '
        'Button_ChgLink
        '
        resources.ApplyResources(Me.Button_ChgLink, "Button_ChgLink")
        Me.Button_ChgLink.Name = "Button_ChgLink"
        Me.Button_ChgLink.TabStop = True
        Me.Button_ChgLink.UseVisualStyleBackColor = True
        '
        'Button_NewFolder
        '
        resources.ApplyResources(Me.Button_NewFolder, "Button_NewFolder")
        Me.Button_NewFolder.Name = "Button_NewFolder"
        Me.Button_NewFolder.UseVisualStyleBackColor = True
        '
        'TextBox_NewFolder
        '
        resources.ApplyResources(Me.TextBox_NewFolder, "TextBox_NewFolder")
        Me.TextBox_NewFolder.Name = "TextBox_NewFolder"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.cntLinked)
        Me.GroupBox2.Controls.Add(Me.cntEmbedded)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'cntLinked
        '
        resources.ApplyResources(Me.cntLinked, "cntLinked")
        Me.cntLinked.Name = "cntLinked"
        '
        'cntEmbedded
        '
        resources.ApplyResources(Me.cntEmbedded, "cntEmbedded")
        Me.cntEmbedded.Name = "cntEmbedded"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Name = "Panel3"
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Controls.Add(Me.GroupBox1)
        Me.Panel4.Name = "Panel4"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Button_All)
        Me.GroupBox1.Controls.Add(Me.Button_Selective)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'MsgText
        '
        resources.ApplyResources(Me.MsgText, "MsgText")
        Me.TableLayoutPanel2.SetColumnSpan(Me.MsgText, 2)
        Me.MsgText.Name = "MsgText"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = MyTexts.zzh
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmLink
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
        Me.Name = "frmLink"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents Button_Selective As System.Windows.Forms.RadioButton
    Friend WithEvents Button_All As System.Windows.Forms.RadioButton
    Friend WithEvents Button_ChgToLinkEmbed As System.Windows.Forms.RadioButton
    Friend WithEvents Button_ChgToLink As System.Windows.Forms.RadioButton
    Friend WithEvents Button_ChgToEmbed As System.Windows.Forms.RadioButton
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cntEmbedded As System.Windows.Forms.TextBox
    Friend WithEvents cntLinked As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_NewFolder As System.Windows.Forms.Button
    Friend WithEvents MsgText As System.Windows.Forms.Label
    Friend WithEvents TextBox_NewFolder As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_ChgLinkEmbed As System.Windows.Forms.RadioButton
    Friend WithEvents Button_ChgEmbed As System.Windows.Forms.RadioButton
    Friend WithEvents Button_ChgLink As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
End Class
End Namespace
