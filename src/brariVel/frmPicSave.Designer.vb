Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPicSave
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPicSave))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Button_Start = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox_PictureFormat = New System.Windows.Forms.GroupBox()
        Me.fmtBMP = New System.Windows.Forms.RadioButton()
        Me.fmtEMF = New System.Windows.Forms.RadioButton()
        Me.fmtTIF = New System.Windows.Forms.RadioButton()
        Me.fmtPNG = New System.Windows.Forms.RadioButton()
        Me.fmtGIF = New System.Windows.Forms.RadioButton()
        Me.fmtJPG = New System.Windows.Forms.RadioButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox_Extract = New System.Windows.Forms.GroupBox()
        Me.extSelective = New System.Windows.Forms.RadioButton()
        Me.extAll = New System.Windows.Forms.RadioButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.zFolderName = New System.Windows.Forms.TextBox()
        Me.Button_Browse = New System.Windows.Forms.Button()
        Me.zFolderPath = New System.Windows.Forms.TextBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label_FolderPath = New System.Windows.Forms.Label()
        Me.Label_FolderName = New System.Windows.Forms.Label()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label_FileName = New System.Windows.Forms.Label()
        Me.Label_Number = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.zPicNumber = New System.Windows.Forms.TextBox()
        Me.zFileName = New System.Windows.Forms.TextBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox_PictureFormat.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox_Extract.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Button_Start, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Button_Cancel, 1, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Button_Start
        '
        resources.ApplyResources(Me.Button_Start, "Button_Start")
        Me.Button_Start.Name = "Button_Start"
        '
        'Button_Cancel
        '
        resources.ApplyResources(Me.Button_Cancel, "Button_Cancel")
        Me.Button_Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button_Cancel.Name = "Button_Cancel"
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel4, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel5, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.MsgText, 0, 3)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.Panel6, 1, 2)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.GroupBox_PictureFormat)
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox_PictureFormat
        '
        resources.ApplyResources(Me.GroupBox_PictureFormat, "GroupBox_PictureFormat")
        Me.GroupBox_PictureFormat.Controls.Add(Me.fmtBMP)
        Me.GroupBox_PictureFormat.Controls.Add(Me.fmtEMF)
        Me.GroupBox_PictureFormat.Controls.Add(Me.fmtTIF)
        Me.GroupBox_PictureFormat.Controls.Add(Me.fmtPNG)
        Me.GroupBox_PictureFormat.Controls.Add(Me.fmtGIF)
        Me.GroupBox_PictureFormat.Controls.Add(Me.fmtJPG)
        Me.GroupBox_PictureFormat.Name = "GroupBox_PictureFormat"
        Me.GroupBox_PictureFormat.TabStop = False
        '
        'fmtBMP
        '
        resources.ApplyResources(Me.fmtBMP, "fmtBMP")
        Me.fmtBMP.Name = "fmtBMP"
        Me.fmtBMP.UseVisualStyleBackColor = True
        '
        'fmtEMF
        '
        resources.ApplyResources(Me.fmtEMF, "fmtEMF")
        Me.fmtEMF.Name = "fmtEMF"
        Me.fmtEMF.UseVisualStyleBackColor = True
        '
        'fmtTIF
        '
        resources.ApplyResources(Me.fmtTIF, "fmtTIF")
        Me.fmtTIF.Name = "fmtTIF"
        Me.fmtTIF.UseVisualStyleBackColor = True
        '
        'fmtPNG
        '
        resources.ApplyResources(Me.fmtPNG, "fmtPNG")
        Me.fmtPNG.Checked = True
        Me.fmtPNG.Name = "fmtPNG"
        Me.fmtPNG.TabStop = True
        Me.fmtPNG.UseVisualStyleBackColor = True
        '
        'fmtGIF
        '
        resources.ApplyResources(Me.fmtGIF, "fmtGIF")
        Me.fmtGIF.Name = "fmtGIF"
        Me.fmtGIF.UseVisualStyleBackColor = True
        '
        'fmtJPG
        '
        resources.ApplyResources(Me.fmtJPG, "fmtJPG")
        Me.fmtJPG.Name = "fmtJPG"
        Me.fmtJPG.UseVisualStyleBackColor = True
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
        Me.GroupBox_Extract.Controls.Add(Me.extSelective)
        Me.GroupBox_Extract.Controls.Add(Me.extAll)
        Me.GroupBox_Extract.Name = "GroupBox_Extract"
        Me.GroupBox_Extract.TabStop = False
        '
        'extSelective
        '
        resources.ApplyResources(Me.extSelective, "extSelective")
        Me.extSelective.Name = "extSelective"
        Me.extSelective.UseVisualStyleBackColor = True
        '
        'extAll
        '
        resources.ApplyResources(Me.extAll, "extAll")
        Me.extAll.Checked = True
        Me.extAll.Name = "extAll"
        Me.extAll.TabStop = True
        Me.extAll.UseVisualStyleBackColor = True
        '
        'Panel4
        '
        resources.ApplyResources(Me.Panel4, "Panel4")
        Me.Panel4.Controls.Add(Me.zFolderName)
        Me.Panel4.Controls.Add(Me.Button_Browse)
        Me.Panel4.Controls.Add(Me.zFolderPath)
        Me.Panel4.Name = "Panel4"
        '
        'zFolderName
        '
        resources.ApplyResources(Me.zFolderName, "zFolderName")
        Me.zFolderName.Name = "zFolderName"
        '
        'Button_Browse
        '
        resources.ApplyResources(Me.Button_Browse, "Button_Browse")
        Me.Button_Browse.Name = "Button_Browse"
        Me.Button_Browse.UseVisualStyleBackColor = True
        '
        'zFolderPath
        '
        resources.ApplyResources(Me.zFolderPath, "zFolderPath")
        Me.zFolderPath.Name = "zFolderPath"
        '
        'Panel5
        '
        resources.ApplyResources(Me.Panel5, "Panel5")
        Me.Panel5.Controls.Add(Me.Label_FolderPath)
        Me.Panel5.Controls.Add(Me.Label_FolderName)
        Me.Panel5.Name = "Panel5"
        '
        'Label_FolderPath
        '
        resources.ApplyResources(Me.Label_FolderPath, "Label_FolderPath")
        Me.Label_FolderPath.Name = "Label_FolderPath"
        '
        'Label_FolderName
        '
        resources.ApplyResources(Me.Label_FolderName, "Label_FolderName")
        Me.Label_FolderName.Name = "Label_FolderName"
        '
        'MsgText
        '
        resources.ApplyResources(Me.MsgText, "MsgText")
        Me.TableLayoutPanel2.SetColumnSpan(Me.MsgText, 2)
        Me.MsgText.Name = "MsgText"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.Label_FileName)
        Me.Panel3.Controls.Add(Me.Label_Number)
        Me.Panel3.Name = "Panel3"
        '
        'Label_FileName
        '
        resources.ApplyResources(Me.Label_FileName, "Label_FileName")
        Me.Label_FileName.Name = "Label_FileName"
        '
        'Label_Number
        '
        resources.ApplyResources(Me.Label_Number, "Label_Number")
        Me.Label_Number.Name = "Label_Number"
        '
        'Panel6
        '
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Controls.Add(Me.zPicNumber)
        Me.Panel6.Controls.Add(Me.zFileName)
        Me.Panel6.Name = "Panel6"
        '
        'zPicNumber
        '
        resources.ApplyResources(Me.zPicNumber, "zPicNumber")
        Me.zPicNumber.Name = "zPicNumber"
        '
        'zFileName
        '
        resources.ApplyResources(Me.zFileName, "zFileName")
        Me.zFileName.Name = "zFileName"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = Global.My.Resources.Resources.Poor_asnwer
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'frmPicSave
        '
        Me.AcceptButton = Me.Button_Start
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_Cancel
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPicSave"
        Me.ShowInTaskbar = False
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox_PictureFormat.ResumeLayout(False)
        Me.GroupBox_PictureFormat.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox_Extract.ResumeLayout(False)
        Me.GroupBox_Extract.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Button_Start As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents zPicNumber As System.Windows.Forms.TextBox
    Friend WithEvents zFileName As System.Windows.Forms.TextBox
    Friend WithEvents zFolderPath As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_PictureFormat As System.Windows.Forms.GroupBox
    Friend WithEvents fmtBMP As System.Windows.Forms.RadioButton
    Friend WithEvents fmtEMF As System.Windows.Forms.RadioButton
    Friend WithEvents fmtTIF As System.Windows.Forms.RadioButton
    Friend WithEvents fmtPNG As System.Windows.Forms.RadioButton
    Friend WithEvents fmtGIF As System.Windows.Forms.RadioButton
    Friend WithEvents fmtJPG As System.Windows.Forms.RadioButton
    Friend WithEvents Label_FolderName As System.Windows.Forms.Label
    Friend WithEvents Label_FileName As System.Windows.Forms.Label
    Friend WithEvents Label_Number As System.Windows.Forms.Label
    Friend WithEvents MsgText As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox_Extract As System.Windows.Forms.GroupBox
    Friend WithEvents extSelective As System.Windows.Forms.RadioButton
    Friend WithEvents extAll As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button_Browse As System.Windows.Forms.Button
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents zFolderName As System.Windows.Forms.TextBox
    Friend WithEvents Label_FolderPath As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel6 As System.Windows.Forms.Panel

End Class
End Namespace
