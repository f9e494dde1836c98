Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmExtract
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmExtract))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox_Extract = New System.Windows.Forms.GroupBox()
        Me.TextBox_DocName = New System.Windows.Forms.TextBox()
        Me.RadioButton_Existing = New System.Windows.Forms.RadioButton()
        Me.RadioButton_New = New System.Windows.Forms.RadioButton()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox_Selective = New System.Windows.Forms.GroupBox()
        Me.PictureBox12 = New System.Windows.Forms.PictureBox()
        Me.PictureBox11 = New System.Windows.Forms.PictureBox()
        Me.Button_RemoveMarks = New System.Windows.Forms.Button()
        Me.Button_SetMark = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.GroupBox_Objects = New System.Windows.Forms.GroupBox()
        Me.CheckBox_ClearFormatting = New System.Windows.Forms.CheckBox()
        Me.RadioButton_Selective = New System.Windows.Forms.RadioButton()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.RadioButton_TextBoxes = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Tables = New System.Windows.Forms.RadioButton()
        Me.RadioButton_SmartArt = New System.Windows.Forms.RadioButton()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.RadioButton_ShapesGrouped = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Shapes = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Images = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Equations = New System.Windows.Forms.RadioButton()
        Me.RadioButton_Charts = New System.Windows.Forms.RadioButton()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.Ok_Button = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox_Extract.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox_Selective.SuspendLayout()
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.GroupBox_Objects.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = frmResources.pririNo_SPLASH
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.MsgText, 0, 2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.GroupBox_Extract)
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox_Extract
        '
        resources.ApplyResources(Me.GroupBox_Extract, "GroupBox_Extract")
        Me.GroupBox_Extract.Controls.Add(Me.TextBox_DocName)
        Me.GroupBox_Extract.Controls.Add(Me.RadioButton_Existing)
        Me.GroupBox_Extract.Controls.Add(Me.RadioButton_New)
        Me.GroupBox_Extract.Name = "GroupBox_Extract"
        Me.GroupBox_Extract.TabStop = False
        '
        'TextBox_DocName
        '
        resources.ApplyResources(Me.TextBox_DocName, "TextBox_DocName")
        Me.TextBox_DocName.Name = "TextBox_DocName"
        '
        'RadioButton_Existing
        '
        resources.ApplyResources(Me.RadioButton_Existing, "RadioButton_Existing")
        Me.RadioButton_Existing.Name = "RadioButton_Existing"
        Me.RadioButton_Existing.TabStop = True
        Me.RadioButton_Existing.UseVisualStyleBackColor = True
        '
        'RadioButton_New
        '
        resources.ApplyResources(Me.RadioButton_New, "RadioButton_New")
        Me.RadioButton_New.Name = "RadioButton_New"
        Me.RadioButton_New.TabStop = True
        Me.RadioButton_New.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.GroupBox_Selective)
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox_Selective
        '
        resources.ApplyResources(Me.GroupBox_Selective, "GroupBox_Selective")
        Me.GroupBox_Selective.Controls.Add(Me.PictureBox12)
        Me.GroupBox_Selective.Controls.Add(Me.PictureBox11)
        Me.GroupBox_Selective.Controls.Add(Me.Button_RemoveMarks)
        Me.GroupBox_Selective.Controls.Add(Me.Button_SetMark)
        Me.GroupBox_Selective.Name = "GroupBox_Selective"
        Me.GroupBox_Selective.TabStop = False
        '
        'PictureBox12
        '
        resources.ApplyResources(Me.PictureBox12, "PictureBox12")
        Me.PictureBox12.Image = frmResources.Unmarker
        Me.PictureBox12.Name = "PictureBox12"
        Me.PictureBox12.TabStop = False
        '
        'PictureBox11
        '
        resources.ApplyResources(Me.PictureBox11, "PictureBox11")
        Me.PictureBox11.Image = frmResources.Marker
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.TabStop = False
        '
        'Button_RemoveMarks
        '
        resources.ApplyResources(Me.Button_RemoveMarks, "Button_RemoveMarks")
        Me.Button_RemoveMarks.Name = "Button_RemoveMarks"
        Me.Button_RemoveMarks.UseVisualStyleBackColor = True
        '
        'Button_SetMark
        '
        resources.ApplyResources(Me.Button_SetMark, "Button_SetMark")
        Me.Button_SetMark.Name = "Button_SetMark"
        Me.Button_SetMark.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.GroupBox_Objects)
        Me.Panel3.Name = "Panel3"
        Me.TableLayoutPanel1.SetRowSpan(Me.Panel3, 2)
        '
        'GroupBox_Objects
        '
        resources.ApplyResources(Me.GroupBox_Objects, "GroupBox_Objects")
        Me.GroupBox_Objects.Controls.Add(Me.CheckBox_ClearFormatting)
        Me.GroupBox_Objects.Controls.Add(Me.RadioButton_Selective)
        Me.GroupBox_Objects.Controls.Add(Me.PictureBox10)
        Me.GroupBox_Objects.Controls.Add(Me.RadioButton_TextBoxes)
        Me.GroupBox_Objects.Controls.Add(Me.RadioButton_Tables)
        Me.GroupBox_Objects.Controls.Add(Me.RadioButton_SmartArt)
        Me.GroupBox_Objects.Controls.Add(Me.PictureBox7)
        Me.GroupBox_Objects.Controls.Add(Me.PictureBox8)
        Me.GroupBox_Objects.Controls.Add(Me.PictureBox9)
        Me.GroupBox_Objects.Controls.Add(Me.RadioButton_ShapesGrouped)
        Me.GroupBox_Objects.Controls.Add(Me.RadioButton_Shapes)
        Me.GroupBox_Objects.Controls.Add(Me.RadioButton_Images)
        Me.GroupBox_Objects.Controls.Add(Me.RadioButton_Equations)
        Me.GroupBox_Objects.Controls.Add(Me.RadioButton_Charts)
        Me.GroupBox_Objects.Controls.Add(Me.PictureBox6)
        Me.GroupBox_Objects.Controls.Add(Me.PictureBox5)
        Me.GroupBox_Objects.Controls.Add(Me.PictureBox4)
        Me.GroupBox_Objects.Controls.Add(Me.PictureBox3)
        Me.GroupBox_Objects.Controls.Add(Me.PictureBox2)
        Me.GroupBox_Objects.Name = "GroupBox_Objects"
        Me.GroupBox_Objects.TabStop = False
        '
        'CheckBox_ClearFormatting
        '
        resources.ApplyResources(Me.CheckBox_ClearFormatting, "CheckBox_ClearFormatting")
        Me.CheckBox_ClearFormatting.Name = "CheckBox_ClearFormatting"
        Me.CheckBox_ClearFormatting.UseVisualStyleBackColor = True
        '
        'RadioButton_Selective
        '
        resources.ApplyResources(Me.RadioButton_Selective, "RadioButton_Selective")
        Me.RadioButton_Selective.Name = "RadioButton_Selective"
        Me.RadioButton_Selective.TabStop = True
        Me.RadioButton_Selective.UseVisualStyleBackColor = True
        '
        'PictureBox10
        '
        resources.ApplyResources(Me.PictureBox10, "PictureBox10")
        Me.PictureBox10.Image = frmResources.Marker
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.TabStop = False
        '
        'RadioButton_TextBoxes
        '
        resources.ApplyResources(Me.RadioButton_TextBoxes, "RadioButton_TextBoxes")
        Me.RadioButton_TextBoxes.Name = "RadioButton_TextBoxes"
        Me.RadioButton_TextBoxes.TabStop = True
        Me.RadioButton_TextBoxes.UseVisualStyleBackColor = True
        '
        'RadioButton_Tables
        '
        resources.ApplyResources(Me.RadioButton_Tables, "RadioButton_Tables")
        Me.RadioButton_Tables.Name = "RadioButton_Tables"
        Me.RadioButton_Tables.TabStop = True
        Me.RadioButton_Tables.UseVisualStyleBackColor = True
        '
        'RadioButton_SmartArt
        '
        resources.ApplyResources(Me.RadioButton_SmartArt, "RadioButton_SmartArt")
        Me.RadioButton_SmartArt.Name = "RadioButton_SmartArt"
        Me.RadioButton_SmartArt.TabStop = True
        Me.RadioButton_SmartArt.UseVisualStyleBackColor = True
        '
        'PictureBox7
        '
        resources.ApplyResources(Me.PictureBox7, "PictureBox7")
        Me.PictureBox7.Image = frmResources.SmartArt
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.TabStop = False
        '
        'PictureBox8
        '
        resources.ApplyResources(Me.PictureBox8, "PictureBox8")
        Me.PictureBox8.Image = frmResources.Table
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.TabStop = False
        '
        'PictureBox9
        '
        resources.ApplyResources(Me.PictureBox9, "PictureBox9")
        Me.PictureBox9.Image = frmResources.Textbox
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.TabStop = False
        '
        'RadioButton_ShapesGrouped
        '
        resources.ApplyResources(Me.RadioButton_ShapesGrouped, "RadioButton_ShapesGrouped")
        Me.RadioButton_ShapesGrouped.Name = "RadioButton_ShapesGrouped"
        Me.RadioButton_ShapesGrouped.TabStop = True
        Me.RadioButton_ShapesGrouped.UseVisualStyleBackColor = True
        '
        'RadioButton_Shapes
        '
        resources.ApplyResources(Me.RadioButton_Shapes, "RadioButton_Shapes")
        Me.RadioButton_Shapes.Name = "RadioButton_Shapes"
        Me.RadioButton_Shapes.TabStop = True
        Me.RadioButton_Shapes.UseVisualStyleBackColor = True
        '
        'RadioButton_Images
        '
        resources.ApplyResources(Me.RadioButton_Images, "RadioButton_Images")
        Me.RadioButton_Images.Name = "RadioButton_Images"
        Me.RadioButton_Images.TabStop = True
        Me.RadioButton_Images.UseVisualStyleBackColor = True
        '
        'RadioButton_Equations
        '
        resources.ApplyResources(Me.RadioButton_Equations, "RadioButton_Equations")
        Me.RadioButton_Equations.Name = "RadioButton_Equations"
        Me.RadioButton_Equations.TabStop = True
        Me.RadioButton_Equations.UseVisualStyleBackColor = True
        '
        'RadioButton_Charts
        '
        resources.ApplyResources(Me.RadioButton_Charts, "RadioButton_Charts")
        Me.RadioButton_Charts.Name = "RadioButton_Charts"
        Me.RadioButton_Charts.TabStop = True
        Me.RadioButton_Charts.UseVisualStyleBackColor = True
        '
        'PictureBox6
        '
        resources.ApplyResources(Me.PictureBox6, "PictureBox6")
        Me.PictureBox6.Image = frmResources.Chart
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        resources.ApplyResources(Me.PictureBox5, "PictureBox5")
        Me.PictureBox5.Image = frmResources.Equation
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        resources.ApplyResources(Me.PictureBox4, "PictureBox4")
        Me.PictureBox4.Image = frmResources.DrawingShape
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        resources.ApplyResources(Me.PictureBox3, "PictureBox3")
        Me.PictureBox3.Image = frmResources.Images
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        resources.ApplyResources(Me.PictureBox2, "PictureBox2")
        Me.PictureBox2.Image = frmResources.Picture1
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.TabStop = False
        '
        'MsgText
        '
        resources.ApplyResources(Me.MsgText, "MsgText")
        Me.TableLayoutPanel1.SetColumnSpan(Me.MsgText, 2)
        Me.MsgText.Name = "MsgText"
        '
        'Ok_Button
        '
        resources.ApplyResources(Me.Ok_Button, "Ok_Button")
        Me.Ok_Button.Name = "Ok_Button"
        Me.Ok_Button.UseVisualStyleBackColor = True
        '
        'frmExtract
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Ok_Button)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Name = "frmExtract"
        Me.TopMost = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox_Extract.ResumeLayout(False)
        Me.GroupBox_Extract.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox_Selective.ResumeLayout(False)
        CType(Me.PictureBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.GroupBox_Objects.ResumeLayout(False)
        Me.GroupBox_Objects.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_Extract As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton_Existing As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_New As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_Selective As System.Windows.Forms.GroupBox
    Friend WithEvents Button_SetMark As System.Windows.Forms.Button
    Friend WithEvents Button_RemoveMarks As System.Windows.Forms.Button
    Friend WithEvents GroupBox_Objects As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton_TextBoxes As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Tables As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_SmartArt As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton_ShapesGrouped As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Shapes As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Images As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Equations As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton_Charts As System.Windows.Forms.RadioButton
    Friend WithEvents MsgText As System.Windows.Forms.Label
    Friend WithEvents Ok_Button As System.Windows.Forms.Button
    Friend WithEvents PictureBox12 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents RadioButton_Selective As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox_ClearFormatting As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_DocName As System.Windows.Forms.TextBox
End Class
End Namespace
