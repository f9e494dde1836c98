Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScriptPPT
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScriptPPT))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox_SlideSize = New System.Windows.Forms.GroupBox()
        Me.Radio_Widescreen = New System.Windows.Forms.RadioButton()
        Me.Radio_Standard = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox_ScriptingTemplate = New System.Windows.Forms.GroupBox()
        Me.Radio_EditExisting = New System.Windows.Forms.RadioButton()
        Me.Radio_NewFromPPT = New System.Windows.Forms.RadioButton()
        Me.Radio_NewFromWord = New System.Windows.Forms.RadioButton()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.Button_Start = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox_SlideSize.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox_ScriptingTemplate.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.Image = My.Resources.Scripter
        Me.PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox1.Location = New System.Drawing.Point(24, 275)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(194, 89)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 68
        Me.PictureBox1.TabStop = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(26, 25)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(630, 233)
        Me.TableLayoutPanel1.TabIndex = 69
        '
        'Panel2
        '
        Me.Panel2.AutoSize = True
        Me.Panel2.Controls.Add(Me.GroupBox_SlideSize)
        Me.Panel2.Location = New System.Drawing.Point(364, 6)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(260, 220)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox_SlideSize
        '
        Me.GroupBox_SlideSize.AutoSize = True
        Me.GroupBox_SlideSize.Controls.Add(Me.Radio_Widescreen)
        Me.GroupBox_SlideSize.Controls.Add(Me.Radio_Standard)
        Me.GroupBox_SlideSize.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox_SlideSize.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox_SlideSize.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox_SlideSize.Name = "GroupBox_SlideSize"
        Me.GroupBox_SlideSize.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox_SlideSize.Size = New System.Drawing.Size(352, 208)
        Me.GroupBox_SlideSize.TabIndex = 19
        Me.GroupBox_SlideSize.TabStop = False
        Me.GroupBox_SlideSize.Text = "Slide Size"
        '
        'Radio_Widescreen
        '
        Me.Radio_Widescreen.AutoSize = True
        Me.Radio_Widescreen.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Radio_Widescreen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Radio_Widescreen.Location = New System.Drawing.Point(12, 83)
        Me.Radio_Widescreen.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Radio_Widescreen.Name = "Radio_Widescreen"
        Me.Radio_Widescreen.Size = New System.Drawing.Size(219, 29)
        Me.Radio_Widescreen.TabIndex = 3
        Me.Radio_Widescreen.Text = "Widescreen (16:9)"
        Me.Radio_Widescreen.UseVisualStyleBackColor = True
        '
        'Radio_Standard
        '
        Me.Radio_Standard.AutoSize = True
        Me.Radio_Standard.Checked = True
        Me.Radio_Standard.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Radio_Standard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Radio_Standard.Location = New System.Drawing.Point(14, 39)
        Me.Radio_Standard.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Radio_Standard.Name = "Radio_Standard"
        Me.Radio_Standard.Size = New System.Drawing.Size(180, 29)
        Me.Radio_Standard.TabIndex = 0
        Me.Radio_Standard.TabStop = True
        Me.Radio_Standard.Text = "Standard (4:3)"
        Me.Radio_Standard.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.AutoSize = True
        Me.Panel1.Controls.Add(Me.GroupBox_ScriptingTemplate)
        Me.Panel1.Location = New System.Drawing.Point(6, 6)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(346, 220)
        Me.Panel1.TabIndex = 0
        '
        'GroupBox_ScriptingTemplate
        '
        Me.GroupBox_ScriptingTemplate.Controls.Add(Me.Radio_EditExisting)
        Me.GroupBox_ScriptingTemplate.Controls.Add(Me.Radio_NewFromPPT)
        Me.GroupBox_ScriptingTemplate.Controls.Add(Me.Radio_NewFromWord)
        Me.GroupBox_ScriptingTemplate.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox_ScriptingTemplate.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox_ScriptingTemplate.Name = "GroupBox_ScriptingTemplate"
        Me.GroupBox_ScriptingTemplate.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox_ScriptingTemplate.Size = New System.Drawing.Size(334, 208)
        Me.GroupBox_ScriptingTemplate.TabIndex = 17
        Me.GroupBox_ScriptingTemplate.TabStop = False
        Me.GroupBox_ScriptingTemplate.Text = "PPT Scripting Template"
        '
        'Radio_EditExisting
        '
        Me.Radio_EditExisting.AutoSize = True
        Me.Radio_EditExisting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Radio_EditExisting.Location = New System.Drawing.Point(12, 128)
        Me.Radio_EditExisting.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Radio_EditExisting.Name = "Radio_EditExisting"
        Me.Radio_EditExisting.Size = New System.Drawing.Size(257, 29)
        Me.Radio_EditExisting.TabIndex = 2
        Me.Radio_EditExisting.TabStop = True
        Me.Radio_EditExisting.Text = "Edit Existing Template"
        Me.Radio_EditExisting.UseVisualStyleBackColor = True
        '
        'Radio_NewFromPPT
        '
        Me.Radio_NewFromPPT.AutoSize = True
        Me.Radio_NewFromPPT.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Radio_NewFromPPT.Location = New System.Drawing.Point(12, 83)
        Me.Radio_NewFromPPT.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Radio_NewFromPPT.Name = "Radio_NewFromPPT"
        Me.Radio_NewFromPPT.Size = New System.Drawing.Size(272, 29)
        Me.Radio_NewFromPPT.TabIndex = 1
        Me.Radio_NewFromPPT.TabStop = True
        Me.Radio_NewFromPPT.Text = "Start New from PPT File"
        Me.Radio_NewFromPPT.UseVisualStyleBackColor = True
        '
        'Radio_NewFromWord
        '
        Me.Radio_NewFromWord.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Radio_NewFromWord.Location = New System.Drawing.Point(12, 39)
        Me.Radio_NewFromWord.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Radio_NewFromWord.Name = "Radio_NewFromWord"
        Me.Radio_NewFromWord.Size = New System.Drawing.Size(276, 33)
        Me.Radio_NewFromWord.TabIndex = 0
        Me.Radio_NewFromWord.TabStop = True
        Me.Radio_NewFromWord.Text = "Start New from Word"
        Me.Radio_NewFromWord.UseVisualStyleBackColor = True
        '
        'MsgText
        '
        Me.MsgText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MsgText.AutoSize = True
        Me.MsgText.ForeColor = System.Drawing.Color.Blue
        Me.MsgText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MsgText.Location = New System.Drawing.Point(230, 275)
        Me.MsgText.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.MsgText.Name = "MsgText"
        Me.MsgText.Size = New System.Drawing.Size(48, 25)
        Me.MsgText.TabIndex = 22
        Me.MsgText.Text = "111"
        '
        'Button_Start
        '
        Me.Button_Start.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Start.Location = New System.Drawing.Point(506, 319)
        Me.Button_Start.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Start.Name = "Button_Start"
        Me.Button_Start.Size = New System.Drawing.Size(150, 44)
        Me.Button_Start.TabIndex = 70
        Me.Button_Start.Text = "Start"
        Me.Button_Start.UseVisualStyleBackColor = True
        '
        'frmScriptPPT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(680, 386)
        Me.Controls.Add(Me.Button_Start)
        Me.Controls.Add(Me.MsgText)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmScriptPPT"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Script PPT"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox_SlideSize.ResumeLayout(False)
        Me.GroupBox_SlideSize.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox_ScriptingTemplate.ResumeLayout(False)
        Me.GroupBox_ScriptingTemplate.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents GroupBox_ScriptingTemplate As GroupBox
    Friend WithEvents Radio_EditExisting As RadioButton
    Friend WithEvents Radio_NewFromPPT As RadioButton
    Friend WithEvents Radio_NewFromWord As RadioButton
    Friend WithEvents GroupBox_SlideSize As GroupBox
    Friend WithEvents Radio_Widescreen As RadioButton
    Friend WithEvents Radio_Standard As RadioButton
    Friend WithEvents MsgText As Label
    Friend WithEvents Button_Start As Button
End Class
End Namespace
