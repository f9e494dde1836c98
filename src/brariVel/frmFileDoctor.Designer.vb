Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFileDoctor
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmFileDoctor))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Rename_Button_Go = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Rename_Textbox_FindText = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Rename_TextBox_Replacement = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Rename_Remove_Last = New System.Windows.Forms.CheckBox()
        Me.Rename_Remove_First = New System.Windows.Forms.CheckBox()
        Me.Rename_TextBox_Characters = New System.Windows.Forms.MaskedTextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Rename_Textbox_ExtFrom = New System.Windows.Forms.TextBox()
        Me.Rename_Textbox_Number = New System.Windows.Forms.MaskedTextBox()
        Me.Rename_Checkbox_Prefix = New System.Windows.Forms.CheckBox()
        Me.Rename_Label_To = New System.Windows.Forms.Label()
        Me.Rename_Checkbox_Suffix = New System.Windows.Forms.CheckBox()
        Me.Rename_Label_From = New System.Windows.Forms.Label()
        Me.Rename_Checkbox_Number = New System.Windows.Forms.CheckBox()
        Me.Rename_Textbox_ExtTo = New System.Windows.Forms.TextBox()
        Me.Rename_Checkbox_Extension = New System.Windows.Forms.CheckBox()
        Me.Rename_Textbox_Prefix = New System.Windows.Forms.TextBox()
        Me.Rename_Textbox_Suffix = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Rename_Selective = New System.Windows.Forms.RadioButton()
        Me.Rename_All = New System.Windows.Forms.RadioButton()
        Me.Rename_GroupBox = New System.Windows.Forms.GroupBox()
        Me.Rename_PartialName = New System.Windows.Forms.RadioButton()
        Me.Rename_FullName = New System.Windows.Forms.RadioButton()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Convert_TextBox_PasswordWriteOld = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Convert_DocxToHtm = New System.Windows.Forms.RadioButton()
        Me.Convert_DocxToPdf = New System.Windows.Forms.RadioButton()
        Me.Convert_TextBox_PasswordOld = New System.Windows.Forms.TextBox()
        Me.Convert_DocToDocx = New System.Windows.Forms.RadioButton()
        Me.Convert_DocxToRtf = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Convert_Selective = New System.Windows.Forms.RadioButton()
        Me.Convert_All = New System.Windows.Forms.RadioButton()
        Me.Convert_GroupBox = New System.Windows.Forms.GroupBox()
        Me.Convert_TextBox_Subfolder = New System.Windows.Forms.TextBox()
        Me.Convert_CheckBox_Subfolder = New System.Windows.Forms.CheckBox()
        Me.Convert_TextBox_Suffix = New System.Windows.Forms.TextBox()
        Me.Convert_TextBox_Prefix = New System.Windows.Forms.TextBox()
        Me.Convert_CheckBox_Prefix = New System.Windows.Forms.CheckBox()
        Me.Convert_CheckBox_Suffix = New System.Windows.Forms.CheckBox()
        Me.Convert_Button_Go = New System.Windows.Forms.Button()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Protect_TextBox_Subfolder = New System.Windows.Forms.TextBox()
        Me.Protect_CheckBox_Subfolder = New System.Windows.Forms.CheckBox()
        Me.Protect_CheckBox_Suffix = New System.Windows.Forms.CheckBox()
        Me.Protect_TextBox_Suffix = New System.Windows.Forms.TextBox()
        Me.Protect_CheckBox_Prefix = New System.Windows.Forms.CheckBox()
        Me.Protect_TextBox_Prefix = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Protect_Selective = New System.Windows.Forms.RadioButton()
        Me.Protect_All = New System.Windows.Forms.RadioButton()
        Me.Protect_GroupBox = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Protect_TextBox_PasswordWriteNew = New System.Windows.Forms.TextBox()
        Me.Protect_TextBox_PasswordWriteOld = New System.Windows.Forms.TextBox()
        Me.Protect_CheckBox_WriteAccess = New System.Windows.Forms.CheckBox()
        Me.Protect_CheckBox_OpenAccess = New System.Windows.Forms.CheckBox()
        Me.Protect_Label_PasswordNew = New System.Windows.Forms.Label()
        Me.Protect_Label_PasswordOld = New System.Windows.Forms.Label()
        Me.Protect_TextBox_PasswordNew = New System.Windows.Forms.TextBox()
        Me.Protect_TextBox_PasswordOld = New System.Windows.Forms.TextBox()
        Me.Protect_Button_Go = New System.Windows.Forms.Button()
        Me.MsgText = New System.Windows.Forms.Label()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.Rename_GroupBox.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Convert_GroupBox.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Protect_GroupBox.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = Global.My.Resources.Resources.question_mark
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'TableLayoutPanel2
        '
        resources.ApplyResources(Me.TableLayoutPanel2, "TableLayoutPanel2")
        Me.TableLayoutPanel2.Controls.Add(Me.TabControl1, 0, 0)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        '
        'TabControl1
        '
        resources.ApplyResources(Me.TabControl1, "TabControl1")
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        '
        'TabPage1
        '
        resources.ApplyResources(Me.TabPage1, "TabPage1")
        Me.TabPage1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage1.Controls.Add(Me.Rename_Button_Go)
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Controls.Add(Me.Rename_GroupBox)
        Me.TabPage1.Name = "TabPage1"
        '
        'Rename_Button_Go
        '
        resources.ApplyResources(Me.Rename_Button_Go, "Rename_Button_Go")
        Me.Rename_Button_Go.Name = "Rename_Button_Go"
        Me.Rename_Button_Go.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Rename_Textbox_FindText)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Rename_TextBox_Replacement)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Rename_Textbox_FindText
        '
        resources.ApplyResources(Me.Rename_Textbox_FindText, "Rename_Textbox_FindText")
        Me.Rename_Textbox_FindText.Name = "Rename_Textbox_FindText"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Rename_TextBox_Replacement
        '
        resources.ApplyResources(Me.Rename_TextBox_Replacement, "Rename_TextBox_Replacement")
        Me.Rename_TextBox_Replacement.Name = "Rename_TextBox_Replacement"
        '
        'GroupBox3
        '
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Controls.Add(Me.Rename_Remove_Last)
        Me.GroupBox3.Controls.Add(Me.Rename_Remove_First)
        Me.GroupBox3.Controls.Add(Me.Rename_TextBox_Characters)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Rename_Textbox_ExtFrom)
        Me.GroupBox3.Controls.Add(Me.Rename_Textbox_Number)
        Me.GroupBox3.Controls.Add(Me.Rename_Checkbox_Prefix)
        Me.GroupBox3.Controls.Add(Me.Rename_Label_To)
        Me.GroupBox3.Controls.Add(Me.Rename_Checkbox_Suffix)
        Me.GroupBox3.Controls.Add(Me.Rename_Label_From)
        Me.GroupBox3.Controls.Add(Me.Rename_Checkbox_Number)
        Me.GroupBox3.Controls.Add(Me.Rename_Textbox_ExtTo)
        Me.GroupBox3.Controls.Add(Me.Rename_Checkbox_Extension)
        Me.GroupBox3.Controls.Add(Me.Rename_Textbox_Prefix)
        Me.GroupBox3.Controls.Add(Me.Rename_Textbox_Suffix)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Rename_Remove_Last
        '
        resources.ApplyResources(Me.Rename_Remove_Last, "Rename_Remove_Last")
        Me.Rename_Remove_Last.Name = "Rename_Remove_Last"
        Me.Rename_Remove_Last.UseVisualStyleBackColor = True
        '
        'Rename_Remove_First
        '
        resources.ApplyResources(Me.Rename_Remove_First, "Rename_Remove_First")
        Me.Rename_Remove_First.Name = "Rename_Remove_First"
        Me.Rename_Remove_First.UseVisualStyleBackColor = True
        '
        'Rename_TextBox_Characters
        '
        resources.ApplyResources(Me.Rename_TextBox_Characters, "Rename_TextBox_Characters")
        Me.Rename_TextBox_Characters.Name = "Rename_TextBox_Characters"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Rename_Textbox_ExtFrom
        '
        resources.ApplyResources(Me.Rename_Textbox_ExtFrom, "Rename_Textbox_ExtFrom")
        Me.Rename_Textbox_ExtFrom.Name = "Rename_Textbox_ExtFrom"
        '
        'Rename_Textbox_Number
        '
        resources.ApplyResources(Me.Rename_Textbox_Number, "Rename_Textbox_Number")
        Me.Rename_Textbox_Number.Name = "Rename_Textbox_Number"
        Me.Rename_Textbox_Number.ValidatingType = GetType(Integer)
        '
        'Rename_Checkbox_Prefix
        '
        resources.ApplyResources(Me.Rename_Checkbox_Prefix, "Rename_Checkbox_Prefix")
        Me.Rename_Checkbox_Prefix.Name = "Rename_Checkbox_Prefix"
        Me.Rename_Checkbox_Prefix.UseVisualStyleBackColor = True
        '
        'Rename_Label_To
        '
        resources.ApplyResources(Me.Rename_Label_To, "Rename_Label_To")
        Me.Rename_Label_To.Name = "Rename_Label_To"
        '
        'Rename_Checkbox_Suffix
        '
        resources.ApplyResources(Me.Rename_Checkbox_Suffix, "Rename_Checkbox_Suffix")
        Me.Rename_Checkbox_Suffix.Name = "Rename_Checkbox_Suffix"
        Me.Rename_Checkbox_Suffix.UseVisualStyleBackColor = True
        '
        'Rename_Label_From
        '
        resources.ApplyResources(Me.Rename_Label_From, "Rename_Label_From")
        Me.Rename_Label_From.Name = "Rename_Label_From"
        '
        'Rename_Checkbox_Number
        '
        resources.ApplyResources(Me.Rename_Checkbox_Number, "Rename_Checkbox_Number")
        Me.Rename_Checkbox_Number.Name = "Rename_Checkbox_Number"
        Me.Rename_Checkbox_Number.UseVisualStyleBackColor = True
        '
        'Rename_Textbox_ExtTo
        '
        resources.ApplyResources(Me.Rename_Textbox_ExtTo, "Rename_Textbox_ExtTo")
        Me.Rename_Textbox_ExtTo.Name = "Rename_Textbox_ExtTo"
        '
        'Rename_Checkbox_Extension
        '
        resources.ApplyResources(Me.Rename_Checkbox_Extension, "Rename_Checkbox_Extension")
        Me.Rename_Checkbox_Extension.Name = "Rename_Checkbox_Extension"
        Me.Rename_Checkbox_Extension.UseVisualStyleBackColor = True
        '
        'Rename_Textbox_Prefix
        '
        resources.ApplyResources(Me.Rename_Textbox_Prefix, "Rename_Textbox_Prefix")
        Me.Rename_Textbox_Prefix.Name = "Rename_Textbox_Prefix"
        '
        'Rename_Textbox_Suffix
        '
        resources.ApplyResources(Me.Rename_Textbox_Suffix, "Rename_Textbox_Suffix")
        Me.Rename_Textbox_Suffix.Name = "Rename_Textbox_Suffix"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Rename_Selective)
        Me.GroupBox1.Controls.Add(Me.Rename_All)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Rename_Selective
        '
        resources.ApplyResources(Me.Rename_Selective, "Rename_Selective")
        Me.Rename_Selective.Checked = True
        Me.Rename_Selective.Name = "Rename_Selective"
        Me.Rename_Selective.TabStop = True
        Me.Rename_Selective.UseVisualStyleBackColor = True
        '
        'Rename_All
        '
        resources.ApplyResources(Me.Rename_All, "Rename_All")
        Me.Rename_All.Name = "Rename_All"
        Me.Rename_All.UseVisualStyleBackColor = True
        '
        'Rename_GroupBox
        '
        resources.ApplyResources(Me.Rename_GroupBox, "Rename_GroupBox")
        Me.Rename_GroupBox.Controls.Add(Me.Rename_PartialName)
        Me.Rename_GroupBox.Controls.Add(Me.Rename_FullName)
        Me.Rename_GroupBox.Name = "Rename_GroupBox"
        Me.Rename_GroupBox.TabStop = False
        '
        'Rename_PartialName
        '
        resources.ApplyResources(Me.Rename_PartialName, "Rename_PartialName")
        Me.Rename_PartialName.Checked = True
        Me.Rename_PartialName.Name = "Rename_PartialName"
        Me.Rename_PartialName.TabStop = True
        Me.Rename_PartialName.UseVisualStyleBackColor = True
        '
        'Rename_FullName
        '
        resources.ApplyResources(Me.Rename_FullName, "Rename_FullName")
        Me.Rename_FullName.Name = "Rename_FullName"
        Me.Rename_FullName.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        resources.ApplyResources(Me.TabPage2, "TabPage2")
        Me.TabPage2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage2.Controls.Add(Me.GroupBox5)
        Me.TabPage2.Controls.Add(Me.GroupBox4)
        Me.TabPage2.Controls.Add(Me.Convert_GroupBox)
        Me.TabPage2.Controls.Add(Me.Convert_Button_Go)
        Me.TabPage2.Name = "TabPage2"
        '
        'GroupBox5
        '
        resources.ApplyResources(Me.GroupBox5, "GroupBox5")
        Me.GroupBox5.Controls.Add(Me.Convert_TextBox_PasswordWriteOld)
        Me.GroupBox5.Controls.Add(Me.Label9)
        Me.GroupBox5.Controls.Add(Me.Label8)
        Me.GroupBox5.Controls.Add(Me.Convert_DocxToHtm)
        Me.GroupBox5.Controls.Add(Me.Convert_DocxToPdf)
        Me.GroupBox5.Controls.Add(Me.Convert_TextBox_PasswordOld)
        Me.GroupBox5.Controls.Add(Me.Convert_DocToDocx)
        Me.GroupBox5.Controls.Add(Me.Convert_DocxToRtf)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.TabStop = False
        '
        'Convert_TextBox_PasswordWriteOld
        '
        resources.ApplyResources(Me.Convert_TextBox_PasswordWriteOld, "Convert_TextBox_PasswordWriteOld")
        Me.Convert_TextBox_PasswordWriteOld.Name = "Convert_TextBox_PasswordWriteOld"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'Convert_DocxToHtm
        '
        resources.ApplyResources(Me.Convert_DocxToHtm, "Convert_DocxToHtm")
        Me.Convert_DocxToHtm.Name = "Convert_DocxToHtm"
        Me.Convert_DocxToHtm.TabStop = True
        Me.Convert_DocxToHtm.UseVisualStyleBackColor = True
        '
        'Convert_DocxToPdf
        '
        resources.ApplyResources(Me.Convert_DocxToPdf, "Convert_DocxToPdf")
        Me.Convert_DocxToPdf.Name = "Convert_DocxToPdf"
        Me.Convert_DocxToPdf.TabStop = True
        Me.Convert_DocxToPdf.UseVisualStyleBackColor = True
        '
        'Convert_TextBox_PasswordOld
        '
        resources.ApplyResources(Me.Convert_TextBox_PasswordOld, "Convert_TextBox_PasswordOld")
        Me.Convert_TextBox_PasswordOld.Name = "Convert_TextBox_PasswordOld"
        '
        'Convert_DocToDocx
        '
        resources.ApplyResources(Me.Convert_DocToDocx, "Convert_DocToDocx")
        Me.Convert_DocToDocx.Name = "Convert_DocToDocx"
        Me.Convert_DocToDocx.TabStop = True
        Me.Convert_DocToDocx.UseVisualStyleBackColor = True
        '
        'Convert_DocxToRtf
        '
        resources.ApplyResources(Me.Convert_DocxToRtf, "Convert_DocxToRtf")
        Me.Convert_DocxToRtf.Name = "Convert_DocxToRtf"
        Me.Convert_DocxToRtf.TabStop = True
        Me.Convert_DocxToRtf.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        resources.ApplyResources(Me.GroupBox4, "GroupBox4")
        Me.GroupBox4.Controls.Add(Me.Convert_Selective)
        Me.GroupBox4.Controls.Add(Me.Convert_All)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.TabStop = False
        '
        'Convert_Selective
        '
        resources.ApplyResources(Me.Convert_Selective, "Convert_Selective")
        Me.Convert_Selective.Checked = True
        Me.Convert_Selective.Name = "Convert_Selective"
        Me.Convert_Selective.TabStop = True
        Me.Convert_Selective.UseVisualStyleBackColor = True
        '
        'Convert_All
        '
        resources.ApplyResources(Me.Convert_All, "Convert_All")
        Me.Convert_All.Name = "Convert_All"
        Me.Convert_All.UseVisualStyleBackColor = True
        '
        'Convert_GroupBox
        '
        resources.ApplyResources(Me.Convert_GroupBox, "Convert_GroupBox")
        Me.Convert_GroupBox.Controls.Add(Me.Convert_TextBox_Subfolder)
        Me.Convert_GroupBox.Controls.Add(Me.Convert_CheckBox_Subfolder)
        Me.Convert_GroupBox.Controls.Add(Me.Convert_TextBox_Suffix)
        Me.Convert_GroupBox.Controls.Add(Me.Convert_TextBox_Prefix)
        Me.Convert_GroupBox.Controls.Add(Me.Convert_CheckBox_Prefix)
        Me.Convert_GroupBox.Controls.Add(Me.Convert_CheckBox_Suffix)
        Me.Convert_GroupBox.Name = "Convert_GroupBox"
        Me.Convert_GroupBox.TabStop = False
        '
        'Convert_TextBox_Subfolder
        '
        resources.ApplyResources(Me.Convert_TextBox_Subfolder, "Convert_TextBox_Subfolder")
        Me.Convert_TextBox_Subfolder.Name = "Convert_TextBox_Subfolder"
        '
        'Convert_CheckBox_Subfolder
        '
        resources.ApplyResources(Me.Convert_CheckBox_Subfolder, "Convert_CheckBox_Subfolder")
        Me.Convert_CheckBox_Subfolder.Checked = True
        Me.Convert_CheckBox_Subfolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Convert_CheckBox_Subfolder.Name = "Convert_CheckBox_Subfolder"
        Me.Convert_CheckBox_Subfolder.UseVisualStyleBackColor = True
        '
        'Convert_TextBox_Suffix
        '
        resources.ApplyResources(Me.Convert_TextBox_Suffix, "Convert_TextBox_Suffix")
        Me.Convert_TextBox_Suffix.Name = "Convert_TextBox_Suffix"
        '
        'Convert_TextBox_Prefix
        '
        resources.ApplyResources(Me.Convert_TextBox_Prefix, "Convert_TextBox_Prefix")
        Me.Convert_TextBox_Prefix.Name = "Convert_TextBox_Prefix"
        '
        'Convert_CheckBox_Prefix
        '
        resources.ApplyResources(Me.Convert_CheckBox_Prefix, "Convert_CheckBox_Prefix")
        Me.Convert_CheckBox_Prefix.Name = "Convert_CheckBox_Prefix"
        Me.Convert_CheckBox_Prefix.UseVisualStyleBackColor = True
        '
        'Convert_CheckBox_Suffix
        '
        resources.ApplyResources(Me.Convert_CheckBox_Suffix, "Convert_CheckBox_Suffix")
        Me.Convert_CheckBox_Suffix.Name = "Convert_CheckBox_Suffix"
        Me.Convert_CheckBox_Suffix.UseVisualStyleBackColor = True
        '
        'Convert_Button_Go
        '
        resources.ApplyResources(Me.Convert_Button_Go, "Convert_Button_Go")
        Me.Convert_Button_Go.Name = "Convert_Button_Go"
        Me.Convert_Button_Go.UseVisualStyleBackColor = True
        '
        'TabPage3
        '
        resources.ApplyResources(Me.TabPage3, "TabPage3")
        Me.TabPage3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TabPage3.Controls.Add(Me.GroupBox7)
        Me.TabPage3.Controls.Add(Me.GroupBox6)
        Me.TabPage3.Controls.Add(Me.Protect_GroupBox)
        Me.TabPage3.Controls.Add(Me.Protect_Button_Go)
        Me.TabPage3.Name = "TabPage3"
        '
        'GroupBox7
        '
        resources.ApplyResources(Me.GroupBox7, "GroupBox7")
        Me.GroupBox7.Controls.Add(Me.Protect_TextBox_Subfolder)
        Me.GroupBox7.Controls.Add(Me.Protect_CheckBox_Subfolder)
        Me.GroupBox7.Controls.Add(Me.Protect_CheckBox_Suffix)
        Me.GroupBox7.Controls.Add(Me.Protect_TextBox_Suffix)
        Me.GroupBox7.Controls.Add(Me.Protect_CheckBox_Prefix)
        Me.GroupBox7.Controls.Add(Me.Protect_TextBox_Prefix)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.TabStop = False
        '
        'Protect_TextBox_Subfolder
        '
        resources.ApplyResources(Me.Protect_TextBox_Subfolder, "Protect_TextBox_Subfolder")
        Me.Protect_TextBox_Subfolder.Name = "Protect_TextBox_Subfolder"
        '
        'Protect_CheckBox_Subfolder
        '
        resources.ApplyResources(Me.Protect_CheckBox_Subfolder, "Protect_CheckBox_Subfolder")
        Me.Protect_CheckBox_Subfolder.Checked = True
        Me.Protect_CheckBox_Subfolder.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Protect_CheckBox_Subfolder.Name = "Protect_CheckBox_Subfolder"
        Me.Protect_CheckBox_Subfolder.UseVisualStyleBackColor = True
        '
        'Protect_CheckBox_Suffix
        '
        resources.ApplyResources(Me.Protect_CheckBox_Suffix, "Protect_CheckBox_Suffix")
        Me.Protect_CheckBox_Suffix.Name = "Protect_CheckBox_Suffix"
        Me.Protect_CheckBox_Suffix.UseVisualStyleBackColor = True
        '
        'Protect_TextBox_Suffix
        '
        resources.ApplyResources(Me.Protect_TextBox_Suffix, "Protect_TextBox_Suffix")
        Me.Protect_TextBox_Suffix.Name = "Protect_TextBox_Suffix"
        '
        'Protect_CheckBox_Prefix
        '
        resources.ApplyResources(Me.Protect_CheckBox_Prefix, "Protect_CheckBox_Prefix")
        Me.Protect_CheckBox_Prefix.Name = "Protect_CheckBox_Prefix"
        Me.Protect_CheckBox_Prefix.UseVisualStyleBackColor = True
        '
        'Protect_TextBox_Prefix
        '
        resources.ApplyResources(Me.Protect_TextBox_Prefix, "Protect_TextBox_Prefix")
        Me.Protect_TextBox_Prefix.Name = "Protect_TextBox_Prefix"
        '
        'GroupBox6
        '
        resources.ApplyResources(Me.GroupBox6, "GroupBox6")
        Me.GroupBox6.Controls.Add(Me.Protect_Selective)
        Me.GroupBox6.Controls.Add(Me.Protect_All)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.TabStop = False
        '
        'Protect_Selective
        '
        resources.ApplyResources(Me.Protect_Selective, "Protect_Selective")
        Me.Protect_Selective.Checked = True
        Me.Protect_Selective.Name = "Protect_Selective"
        Me.Protect_Selective.TabStop = True
        Me.Protect_Selective.UseVisualStyleBackColor = True
        '
        'Protect_All
        '
        resources.ApplyResources(Me.Protect_All, "Protect_All")
        Me.Protect_All.Name = "Protect_All"
        Me.Protect_All.UseVisualStyleBackColor = True
        '
        'Protect_GroupBox
        '
        resources.ApplyResources(Me.Protect_GroupBox, "Protect_GroupBox")
        Me.Protect_GroupBox.Controls.Add(Me.Label7)
        Me.Protect_GroupBox.Controls.Add(Me.Label6)
        Me.Protect_GroupBox.Controls.Add(Me.Protect_TextBox_PasswordWriteNew)
        Me.Protect_GroupBox.Controls.Add(Me.Protect_TextBox_PasswordWriteOld)
        Me.Protect_GroupBox.Controls.Add(Me.Protect_CheckBox_WriteAccess)
        Me.Protect_GroupBox.Controls.Add(Me.Protect_CheckBox_OpenAccess)
        Me.Protect_GroupBox.Controls.Add(Me.Protect_Label_PasswordNew)
        Me.Protect_GroupBox.Controls.Add(Me.Protect_Label_PasswordOld)
        Me.Protect_GroupBox.Controls.Add(Me.Protect_TextBox_PasswordNew)
        Me.Protect_GroupBox.Controls.Add(Me.Protect_TextBox_PasswordOld)
        Me.Protect_GroupBox.Name = "Protect_GroupBox"
        Me.Protect_GroupBox.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'Protect_TextBox_PasswordWriteNew
        '
        resources.ApplyResources(Me.Protect_TextBox_PasswordWriteNew, "Protect_TextBox_PasswordWriteNew")
        Me.Protect_TextBox_PasswordWriteNew.Name = "Protect_TextBox_PasswordWriteNew"
        '
        'Protect_TextBox_PasswordWriteOld
        '
        resources.ApplyResources(Me.Protect_TextBox_PasswordWriteOld, "Protect_TextBox_PasswordWriteOld")
        Me.Protect_TextBox_PasswordWriteOld.Name = "Protect_TextBox_PasswordWriteOld"
        '
        'Protect_CheckBox_WriteAccess
        '
        resources.ApplyResources(Me.Protect_CheckBox_WriteAccess, "Protect_CheckBox_WriteAccess")
        Me.Protect_CheckBox_WriteAccess.Name = "Protect_CheckBox_WriteAccess"
        Me.Protect_CheckBox_WriteAccess.UseVisualStyleBackColor = True
        '
        'Protect_CheckBox_OpenAccess
        '
        resources.ApplyResources(Me.Protect_CheckBox_OpenAccess, "Protect_CheckBox_OpenAccess")
        Me.Protect_CheckBox_OpenAccess.Name = "Protect_CheckBox_OpenAccess"
        Me.Protect_CheckBox_OpenAccess.UseVisualStyleBackColor = True
        '
        'Protect_Label_PasswordNew
        '
        resources.ApplyResources(Me.Protect_Label_PasswordNew, "Protect_Label_PasswordNew")
        Me.Protect_Label_PasswordNew.Name = "Protect_Label_PasswordNew"
        '
        'Protect_Label_PasswordOld
        '
        resources.ApplyResources(Me.Protect_Label_PasswordOld, "Protect_Label_PasswordOld")
        Me.Protect_Label_PasswordOld.Name = "Protect_Label_PasswordOld"
        '
        'Protect_TextBox_PasswordNew
        '
        resources.ApplyResources(Me.Protect_TextBox_PasswordNew, "Protect_TextBox_PasswordNew")
        Me.Protect_TextBox_PasswordNew.Name = "Protect_TextBox_PasswordNew"
        '
        'Protect_TextBox_PasswordOld
        '
        resources.ApplyResources(Me.Protect_TextBox_PasswordOld, "Protect_TextBox_PasswordOld")
        Me.Protect_TextBox_PasswordOld.Name = "Protect_TextBox_PasswordOld"
        '
        'Protect_Button_Go
        '
        resources.ApplyResources(Me.Protect_Button_Go, "Protect_Button_Go")
        Me.Protect_Button_Go.Name = "Protect_Button_Go"
        Me.Protect_Button_Go.UseVisualStyleBackColor = True
        '
        'MsgText
        '
        resources.ApplyResources(Me.MsgText, "MsgText")
        Me.MsgText.Name = "MsgText"
        '
        'frmFileDoctor
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.MsgText)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmFileDoctor"
        Me.ShowInTaskbar = False
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.Rename_GroupBox.ResumeLayout(False)
        Me.Rename_GroupBox.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Convert_GroupBox.ResumeLayout(False)
        Me.Convert_GroupBox.PerformLayout()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.Protect_GroupBox.ResumeLayout(False)
        Me.Protect_GroupBox.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents Rename_GroupBox As GroupBox
    Friend WithEvents Rename_Textbox_Number As MaskedTextBox
    Friend WithEvents Rename_Label_To As Label
    Friend WithEvents Rename_Label_From As Label
    Friend WithEvents Rename_Textbox_ExtTo As TextBox
    Friend WithEvents Rename_Textbox_ExtFrom As TextBox
    Friend WithEvents Rename_Textbox_Suffix As TextBox
    Friend WithEvents Rename_Textbox_FindText As TextBox
    Friend WithEvents Rename_Textbox_Prefix As TextBox
    Friend WithEvents Rename_Checkbox_Extension As CheckBox
    Friend WithEvents Rename_Checkbox_Number As CheckBox
    Friend WithEvents Rename_Checkbox_Suffix As CheckBox
    Friend WithEvents Rename_Checkbox_Prefix As CheckBox
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents MsgText As Label
    Friend WithEvents Rename_Button_Go As Button
    Friend WithEvents Convert_GroupBox As GroupBox
    Friend WithEvents Convert_TextBox_PasswordOld As TextBox
    Friend WithEvents Convert_TextBox_Subfolder As TextBox
    Friend WithEvents Convert_CheckBox_Subfolder As CheckBox
    Friend WithEvents Convert_TextBox_Suffix As TextBox
    Friend WithEvents Convert_TextBox_Prefix As TextBox
    Friend WithEvents Convert_CheckBox_Prefix As CheckBox
    Friend WithEvents Convert_DocxToRtf As RadioButton
    Friend WithEvents Convert_DocxToPdf As RadioButton
    Friend WithEvents Convert_DocToDocx As RadioButton
    Friend WithEvents Convert_CheckBox_Suffix As CheckBox
    Friend WithEvents Convert_Button_Go As Button
    Friend WithEvents Protect_GroupBox As GroupBox
    Friend WithEvents Protect_TextBox_Subfolder As TextBox
    Friend WithEvents Protect_CheckBox_Subfolder As CheckBox
    Friend WithEvents Protect_TextBox_Suffix As TextBox
    Friend WithEvents Protect_TextBox_Prefix As TextBox
    Friend WithEvents Protect_CheckBox_Prefix As CheckBox
    Friend WithEvents Protect_CheckBox_Suffix As CheckBox
    Friend WithEvents Protect_Label_PasswordNew As Label
    Friend WithEvents Protect_Label_PasswordOld As Label
    Friend WithEvents Protect_TextBox_PasswordNew As TextBox
    Friend WithEvents Protect_TextBox_PasswordOld As TextBox
    Friend WithEvents Protect_Button_Go As Button
    Friend WithEvents Rename_TextBox_Replacement As TextBox
    Friend WithEvents Rename_PartialName As RadioButton
    Friend WithEvents Rename_FullName As RadioButton
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Rename_Selective As RadioButton
    Friend WithEvents Rename_All As RadioButton
    Friend WithEvents Rename_TextBox_Characters As MaskedTextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Rename_Remove_Last As CheckBox
    Friend WithEvents Rename_Remove_First As CheckBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents Convert_Selective As RadioButton
    Friend WithEvents Convert_All As RadioButton
    Friend WithEvents GroupBox7 As GroupBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents Protect_Selective As RadioButton
    Friend WithEvents Protect_All As RadioButton
    Friend WithEvents Protect_TextBox_PasswordWriteOld As TextBox
    Friend WithEvents Protect_CheckBox_WriteAccess As CheckBox
    Friend WithEvents Protect_CheckBox_OpenAccess As CheckBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Protect_TextBox_PasswordWriteNew As TextBox
    Friend WithEvents Convert_DocxToHtm As RadioButton
    Friend WithEvents Convert_TextBox_PasswordWriteOld As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
End Class
End Namespace
