Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProImprove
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmProImprove))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.OK_Button = New System.Windows.Forms.Button()
        Me.Cancel_Button = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox_Controls = New System.Windows.Forms.GroupBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Label_CurrentFont = New System.Windows.Forms.Label()
        Me.Label_ReplacementStyle = New System.Windows.Forms.Label()
        Me.Label_CurrentStyle = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox_Perform = New System.Windows.Forms.GroupBox()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ComboBox_DF = New System.Windows.Forms.ComboBox()
        Me.ComboBox_General = New System.Windows.Forms.ComboBox()
        Me.GroupBox_Repair = New System.Windows.Forms.GroupBox()
        Me.RepairSelective = New System.Windows.Forms.RadioButton()
        Me.RepairAll = New System.Windows.Forms.RadioButton()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox_Controls.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox_Perform.SuspendLayout()
        Me.GroupBox_Repair.SuspendLayout()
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
        Me.TableLayoutPanel2.Controls.Add(Me.MsgText, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'MsgText
        '
        resources.ApplyResources(Me.MsgText, "MsgText")
        Me.MsgText.Name = "MsgText"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.GroupBox_Controls)
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox_Controls
        '
        resources.ApplyResources(Me.GroupBox_Controls, "GroupBox_Controls")
        Me.GroupBox_Controls.Controls.Add(Me.ComboBox3)
        Me.GroupBox_Controls.Controls.Add(Me.ComboBox2)
        Me.GroupBox_Controls.Controls.Add(Me.Label_CurrentFont)
        Me.GroupBox_Controls.Controls.Add(Me.Label_ReplacementStyle)
        Me.GroupBox_Controls.Controls.Add(Me.Label_CurrentStyle)
        Me.GroupBox_Controls.Controls.Add(Me.ComboBox1)
        Me.GroupBox_Controls.Name = "GroupBox_Controls"
        Me.GroupBox_Controls.TabStop = False
        '
        'ComboBox3
        '
        resources.ApplyResources(Me.ComboBox3, "ComboBox3")
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Name = "ComboBox3"
        '
        'ComboBox2
        '
        resources.ApplyResources(Me.ComboBox2, "ComboBox2")
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Name = "ComboBox2"
        '
        'Label_CurrentFont
        '
        resources.ApplyResources(Me.Label_CurrentFont, "Label_CurrentFont")
        Me.Label_CurrentFont.Name = "Label_CurrentFont"
        '
        'Label_ReplacementStyle
        '
        resources.ApplyResources(Me.Label_ReplacementStyle, "Label_ReplacementStyle")
        Me.Label_ReplacementStyle.Name = "Label_ReplacementStyle"
        '
        'Label_CurrentStyle
        '
        resources.ApplyResources(Me.Label_CurrentStyle, "Label_CurrentStyle")
        Me.Label_CurrentStyle.Name = "Label_CurrentStyle"
        '
        'ComboBox1
        '
        resources.ApplyResources(Me.ComboBox1, "ComboBox1")
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Name = "ComboBox1"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.GroupBox_Perform)
        Me.Panel1.Controls.Add(Me.GroupBox_Repair)
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox_Perform
        '
        resources.ApplyResources(Me.GroupBox_Perform, "GroupBox_Perform")
        Me.GroupBox_Perform.Controls.Add(Me.RadioButton2)
        Me.GroupBox_Perform.Controls.Add(Me.RadioButton1)
        Me.GroupBox_Perform.Controls.Add(Me.ComboBox_DF)
        Me.GroupBox_Perform.Controls.Add(Me.ComboBox_General)
        Me.GroupBox_Perform.Name = "GroupBox_Perform"
        Me.GroupBox_Perform.TabStop = False
        '
        'RadioButton2
        '
        resources.ApplyResources(Me.RadioButton2, "RadioButton2")
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton1
        '
        resources.ApplyResources(Me.RadioButton1, "RadioButton1")
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'ComboBox_DF
        '
        resources.ApplyResources(Me.ComboBox_DF, "ComboBox_DF")
        Me.ComboBox_DF.FormattingEnabled = True
        Me.ComboBox_DF.Name = "ComboBox_DF"
        '
        'ComboBox_General
        '
        resources.ApplyResources(Me.ComboBox_General, "ComboBox_General")
        Me.ComboBox_General.FormattingEnabled = True
        Me.ComboBox_General.Name = "ComboBox_General"
        '
        'GroupBox_Repair
        '
        resources.ApplyResources(Me.GroupBox_Repair, "GroupBox_Repair")
        Me.GroupBox_Repair.Controls.Add(Me.RepairSelective)
        Me.GroupBox_Repair.Controls.Add(Me.RepairAll)
        Me.GroupBox_Repair.Name = "GroupBox_Repair"
        Me.GroupBox_Repair.TabStop = False
        '
        'RepairSelective
        '
        resources.ApplyResources(Me.RepairSelective, "RepairSelective")
        Me.RepairSelective.Name = "RepairSelective"
        Me.RepairSelective.UseVisualStyleBackColor = True
        '
        'RepairAll
        '
        resources.ApplyResources(Me.RepairAll, "RepairAll")
        Me.RepairAll.Checked = True
        Me.RepairAll.Name = "RepairAll"
        Me.RepairAll.TabStop = True
        Me.RepairAll.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = Global.My.Resources.Picture.Professional_Enhancement
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmProImprove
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
        Me.Name = "frmProImprove"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox_Controls.ResumeLayout(False)
        Me.GroupBox_Controls.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox_Perform.ResumeLayout(False)
        Me.GroupBox_Perform.PerformLayout()
        Me.GroupBox_Repair.ResumeLayout(False)
        Me.GroupBox_Repair.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents MsgText As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Controls As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents Label_CurrentFont As System.Windows.Forms.Label
    Friend WithEvents Label_ReplacementStyle As System.Windows.Forms.Label
    Friend WithEvents Label_CurrentStyle As System.Windows.Forms.Label
    Friend WithEvents GroupBox_Perform As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox_General As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox_Repair As System.Windows.Forms.GroupBox
    Friend WithEvents RepairSelective As System.Windows.Forms.RadioButton
    Friend WithEvents RepairAll As System.Windows.Forms.RadioButton
    Friend WithEvents ComboBox_DF As System.Windows.Forms.ComboBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton

End Class
End Namespace
