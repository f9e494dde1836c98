Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmDocCreate
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDocCreate))
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.ButtonTIF = New System.Windows.Forms.RadioButton()
        Me.ButtonPNG = New System.Windows.Forms.RadioButton()
        Me.ButtonJPG = New System.Windows.Forms.RadioButton()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.HelpOnImages = New System.Windows.Forms.PictureBox()
        Me.Button300 = New System.Windows.Forms.RadioButton()
        Me.Button220 = New System.Windows.Forms.RadioButton()
        Me.Button150 = New System.Windows.Forms.RadioButton()
        Me.Button96 = New System.Windows.Forms.RadioButton()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Button_Orientation_Landscape = New System.Windows.Forms.RadioButton()
        Me.Button_Orientation_Portrait = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.ChkBoxCoverPage = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox_Doc_Subtitle = New System.Windows.Forms.TextBox()
        Me.TextBox_Doc_Title = New System.Windows.Forms.TextBox()
        Me.Button_Close_TaskPane = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.HelpOnLayout = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ChkBoxProducer = New System.Windows.Forms.CheckBox()
        Me.ChkBoxTime = New System.Windows.Forms.CheckBox()
        Me.TextBox_SelectiveLayout = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBox_DefaultLayout = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ChkBoxPresenter = New System.Windows.Forms.CheckBox()
        Me.ChkBoxParticipant = New System.Windows.Forms.CheckBox()
        Me.ChkBoxHideNotes = New System.Windows.Forms.CheckBox()
        Me.ChkBoxHideCapture = New System.Windows.Forms.CheckBox()
        Me.ChkBoxHideSlide = New System.Windows.Forms.CheckBox()
        Me.Button_Add_Selective = New System.Windows.Forms.Button()
        Me.Button_Lay_Selective = New System.Windows.Forms.RadioButton()
        Me.Button_Change_Default = New System.Windows.Forms.Button()
        Me.Button_Lay_Default = New System.Windows.Forms.RadioButton()
        Me.TextBox_Selective_Slides = New System.Windows.Forms.TextBox()
        Me.Button_Remove_Selective = New System.Windows.Forms.Button()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_TOC_Markers = New System.Windows.Forms.Button()
        Me.HelpOnTopics = New System.Windows.Forms.PictureBox()
        Me.Button_Org_Selledor = New System.Windows.Forms.RadioButton()
        Me.Button_Continue_Settings = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.HelpOnRemove = New System.Windows.Forms.PictureBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.GroupBox8.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.HelpOnImages, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.HelpOnLayout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.HelpOnTopics, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.HelpOnRemove, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.ButtonTIF)
        Me.GroupBox8.Controls.Add(Me.ButtonPNG)
        Me.GroupBox8.Controls.Add(Me.ButtonJPG)
        Me.GroupBox8.Location = New System.Drawing.Point(1236, 23)
        Me.GroupBox8.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox8.Size = New System.Drawing.Size(150, 194)
        Me.GroupBox8.TabIndex = 31
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Format"
        '
        'ButtonTIF
        '
        Me.ButtonTIF.AutoSize = True
        Me.ButtonTIF.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonTIF.Location = New System.Drawing.Point(14, 125)
        Me.ButtonTIF.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ButtonTIF.Name = "ButtonTIF"
        Me.ButtonTIF.Size = New System.Drawing.Size(74, 29)
        Me.ButtonTIF.TabIndex = 2
        Me.ButtonTIF.Text = "TIF"
        Me.ButtonTIF.UseVisualStyleBackColor = True
        '
        'ButtonPNG
        '
        Me.ButtonPNG.AutoSize = True
        Me.ButtonPNG.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonPNG.Location = New System.Drawing.Point(14, 81)
        Me.ButtonPNG.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ButtonPNG.Name = "ButtonPNG"
        Me.ButtonPNG.Size = New System.Drawing.Size(88, 29)
        Me.ButtonPNG.TabIndex = 1
        Me.ButtonPNG.Text = "PNG"
        Me.ButtonPNG.UseVisualStyleBackColor = True
        '
        'ButtonJPG
        '
        Me.ButtonJPG.AutoSize = True
        Me.ButtonJPG.Checked = True
        Me.ButtonJPG.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ButtonJPG.Location = New System.Drawing.Point(14, 38)
        Me.ButtonJPG.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ButtonJPG.Name = "ButtonJPG"
        Me.ButtonJPG.Size = New System.Drawing.Size(84, 29)
        Me.ButtonJPG.TabIndex = 0
        Me.ButtonJPG.TabStop = True
        Me.ButtonJPG.Text = "JPG"
        Me.ButtonJPG.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.AutoSize = True
        Me.GroupBox7.Controls.Add(Me.HelpOnImages)
        Me.GroupBox7.Controls.Add(Me.Button300)
        Me.GroupBox7.Controls.Add(Me.Button220)
        Me.GroupBox7.Controls.Add(Me.Button150)
        Me.GroupBox7.Controls.Add(Me.Button96)
        Me.GroupBox7.Location = New System.Drawing.Point(896, 23)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox7.Size = New System.Drawing.Size(328, 194)
        Me.GroupBox7.TabIndex = 30
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Image Quality"
        '
        'HelpOnImages
        '
        Me.HelpOnImages.Image = My.Resources.Resources.Help
        Me.HelpOnImages.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HelpOnImages.Location = New System.Drawing.Point(266, 119)
        Me.HelpOnImages.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.HelpOnImages.Name = "HelpOnImages"
        Me.HelpOnImages.Size = New System.Drawing.Size(40, 38)
        Me.HelpOnImages.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.HelpOnImages.TabIndex = 20
        Me.HelpOnImages.TabStop = False
        '
        'Button300
        '
        Me.Button300.AutoSize = True
        Me.Button300.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button300.Location = New System.Drawing.Point(150, 83)
        Me.Button300.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button300.Name = "Button300"
        Me.Button300.Size = New System.Drawing.Size(118, 29)
        Me.Button300.TabIndex = 5
        Me.Button300.Text = "300 PPI"
        Me.Button300.UseVisualStyleBackColor = True
        '
        'Button220
        '
        Me.Button220.AutoSize = True
        Me.Button220.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button220.Location = New System.Drawing.Point(150, 38)
        Me.Button220.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button220.Name = "Button220"
        Me.Button220.Size = New System.Drawing.Size(118, 29)
        Me.Button220.TabIndex = 2
        Me.Button220.Text = "220 PPI"
        Me.Button220.UseVisualStyleBackColor = True
        '
        'Button150
        '
        Me.Button150.AutoSize = True
        Me.Button150.Checked = True
        Me.Button150.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button150.Location = New System.Drawing.Point(12, 83)
        Me.Button150.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button150.Name = "Button150"
        Me.Button150.Size = New System.Drawing.Size(118, 29)
        Me.Button150.TabIndex = 1
        Me.Button150.TabStop = True
        Me.Button150.Text = "150 PPI"
        Me.Button150.UseVisualStyleBackColor = True
        '
        'Button96
        '
        Me.Button96.AutoSize = True
        Me.Button96.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button96.Location = New System.Drawing.Point(12, 38)
        Me.Button96.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(106, 29)
        Me.Button96.TabIndex = 0
        Me.Button96.Text = "96 PPI"
        Me.Button96.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.AutoSize = True
        Me.GroupBox5.Controls.Add(Me.Button_Orientation_Landscape)
        Me.GroupBox5.Controls.Add(Me.Button_Orientation_Portrait)
        Me.GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.GroupBox5.Location = New System.Drawing.Point(662, 23)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox5.Size = New System.Drawing.Size(212, 192)
        Me.GroupBox5.TabIndex = 28
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Orientation"
        '
        'Button_Orientation_Landscape
        '
        Me.Button_Orientation_Landscape.AutoSize = True
        Me.Button_Orientation_Landscape.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Orientation_Landscape.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Orientation_Landscape.Location = New System.Drawing.Point(12, 83)
        Me.Button_Orientation_Landscape.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Orientation_Landscape.Name = "Button_Orientation_Landscape"
        Me.Button_Orientation_Landscape.Size = New System.Drawing.Size(149, 29)
        Me.Button_Orientation_Landscape.TabIndex = 3
        Me.Button_Orientation_Landscape.Text = "Landscape"
        Me.Button_Orientation_Landscape.UseVisualStyleBackColor = True
        '
        'Button_Orientation_Portrait
        '
        Me.Button_Orientation_Portrait.AutoSize = True
        Me.Button_Orientation_Portrait.Checked = True
        Me.Button_Orientation_Portrait.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Button_Orientation_Portrait.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Orientation_Portrait.Location = New System.Drawing.Point(14, 38)
        Me.Button_Orientation_Portrait.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Orientation_Portrait.Name = "Button_Orientation_Portrait"
        Me.Button_Orientation_Portrait.Size = New System.Drawing.Size(112, 29)
        Me.Button_Orientation_Portrait.TabIndex = 0
        Me.Button_Orientation_Portrait.TabStop = True
        Me.Button_Orientation_Portrait.Text = "Portrait"
        Me.Button_Orientation_Portrait.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ChkBoxCoverPage)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.TextBox_Doc_Subtitle)
        Me.GroupBox3.Controls.Add(Me.TextBox_Doc_Title)
        Me.GroupBox3.Location = New System.Drawing.Point(24, 23)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox3.Size = New System.Drawing.Size(626, 192)
        Me.GroupBox3.TabIndex = 27
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Cover Page Title"
        '
        'ChkBoxCoverPage
        '
        Me.ChkBoxCoverPage.AutoSize = True
        Me.ChkBoxCoverPage.Checked = True
        Me.ChkBoxCoverPage.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ChkBoxCoverPage.Location = New System.Drawing.Point(38, 137)
        Me.ChkBoxCoverPage.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ChkBoxCoverPage.Name = "ChkBoxCoverPage"
        Me.ChkBoxCoverPage.Size = New System.Drawing.Size(404, 29)
        Me.ChkBoxCoverPage.TabIndex = 2
        Me.ChkBoxCoverPage.Text = "Include copy of Slide 1 on cover page"
        Me.ChkBoxCoverPage.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(32, 92)
        Me.Label1.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(84, 25)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Subtitle"
        '
        'TextBox_Doc_Subtitle
        '
        Me.TextBox_Doc_Subtitle.Location = New System.Drawing.Point(152, 87)
        Me.TextBox_Doc_Subtitle.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TextBox_Doc_Subtitle.Name = "TextBox_Doc_Subtitle"
        Me.TextBox_Doc_Subtitle.Size = New System.Drawing.Size(448, 31)
        Me.TextBox_Doc_Subtitle.TabIndex = 0
        '
        'TextBox_Doc_Title
        '
        Me.TextBox_Doc_Title.Location = New System.Drawing.Point(20, 37)
        Me.TextBox_Doc_Title.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TextBox_Doc_Title.Name = "TextBox_Doc_Title"
        Me.TextBox_Doc_Title.Size = New System.Drawing.Size(580, 31)
        Me.TextBox_Doc_Title.TabIndex = 0
        '
        'Button_Close_TaskPane
        '
        Me.Button_Close_TaskPane.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Close_TaskPane.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Close_TaskPane.Location = New System.Drawing.Point(1020, 894)
        Me.Button_Close_TaskPane.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Close_TaskPane.Name = "Button_Close_TaskPane"
        Me.Button_Close_TaskPane.Size = New System.Drawing.Size(150, 44)
        Me.Button_Close_TaskPane.TabIndex = 26
        Me.Button_Close_TaskPane.Text = "Close"
        Me.Button_Close_TaskPane.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.HelpOnLayout)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.ChkBoxProducer)
        Me.GroupBox2.Controls.Add(Me.ChkBoxTime)
        Me.GroupBox2.Controls.Add(Me.TextBox_SelectiveLayout)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TextBox_DefaultLayout)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.ChkBoxPresenter)
        Me.GroupBox2.Controls.Add(Me.ChkBoxParticipant)
        Me.GroupBox2.Controls.Add(Me.ChkBoxHideNotes)
        Me.GroupBox2.Controls.Add(Me.ChkBoxHideCapture)
        Me.GroupBox2.Controls.Add(Me.ChkBoxHideSlide)
        Me.GroupBox2.Controls.Add(Me.Button_Add_Selective)
        Me.GroupBox2.Controls.Add(Me.Button_Lay_Selective)
        Me.GroupBox2.Controls.Add(Me.Button_Change_Default)
        Me.GroupBox2.Controls.Add(Me.Button_Lay_Default)
        Me.GroupBox2.Controls.Add(Me.TextBox_Selective_Slides)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(24, 227)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox2.Size = New System.Drawing.Size(850, 610)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Choose Layout Options"
        '
        'HelpOnLayout
        '
        Me.HelpOnLayout.Image = My.Resources.Resources.Help
        Me.HelpOnLayout.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HelpOnLayout.Location = New System.Drawing.Point(262, 25)
        Me.HelpOnLayout.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.HelpOnLayout.Name = "HelpOnLayout"
        Me.HelpOnLayout.Size = New System.Drawing.Size(40, 38)
        Me.HelpOnLayout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.HelpOnLayout.TabIndex = 32
        Me.HelpOnLayout.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label3)
        Me.GroupBox4.Controls.Add(Me.PictureBox3)
        Me.GroupBox4.Controls.Add(Me.ListBox2)
        Me.GroupBox4.Location = New System.Drawing.Point(308, 37)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox4.Size = New System.Drawing.Size(522, 562)
        Me.GroupBox4.TabIndex = 31
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Page Design Options"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(34, 473)
        Me.Label3.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(464, 69)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "111"
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.Option01
        Me.PictureBox3.Location = New System.Drawing.Point(194, 48)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(316, 406)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 1
        Me.PictureBox3.TabStop = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.ItemHeight = 25
        Me.ListBox2.Location = New System.Drawing.Point(40, 42)
        Me.ListBox2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(116, 404)
        Me.ListBox2.TabIndex = 0
        '
        'ChkBoxProducer
        '
        Me.ChkBoxProducer.AutoSize = True
        Me.ChkBoxProducer.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChkBoxProducer.Location = New System.Drawing.Point(12, 413)
        Me.ChkBoxProducer.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ChkBoxProducer.Name = "ChkBoxProducer"
        Me.ChkBoxProducer.Size = New System.Drawing.Size(243, 29)
        Me.ChkBoxProducer.TabIndex = 30
        Me.ChkBoxProducer.Text = "Producer Only Notes"
        Me.ChkBoxProducer.UseVisualStyleBackColor = True
        '
        'ChkBoxTime
        '
        Me.ChkBoxTime.AutoSize = True
        Me.ChkBoxTime.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChkBoxTime.Location = New System.Drawing.Point(12, 281)
        Me.ChkBoxTime.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ChkBoxTime.Name = "ChkBoxTime"
        Me.ChkBoxTime.Size = New System.Drawing.Size(265, 29)
        Me.ChkBoxTime.TabIndex = 29
        Me.ChkBoxTime.Text = "Include Presenter Time"
        Me.ChkBoxTime.UseVisualStyleBackColor = True
        '
        'TextBox_SelectiveLayout
        '
        Me.TextBox_SelectiveLayout.Location = New System.Drawing.Point(128, 231)
        Me.TextBox_SelectiveLayout.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TextBox_SelectiveLayout.MaxLength = 2
        Me.TextBox_SelectiveLayout.Name = "TextBox_SelectiveLayout"
        Me.TextBox_SelectiveLayout.Size = New System.Drawing.Size(44, 31)
        Me.TextBox_SelectiveLayout.TabIndex = 28
        Me.TextBox_SelectiveLayout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(18, 237)
        Me.Label5.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(93, 25)
        Me.Label5.TabIndex = 27
        Me.Label5.Text = "Option #"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 187)
        Me.Label4.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 25)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Slides"
        '
        'TextBox_DefaultLayout
        '
        Me.TextBox_DefaultLayout.Location = New System.Drawing.Point(128, 79)
        Me.TextBox_DefaultLayout.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TextBox_DefaultLayout.MaxLength = 2
        Me.TextBox_DefaultLayout.Name = "TextBox_DefaultLayout"
        Me.TextBox_DefaultLayout.Size = New System.Drawing.Size(44, 31)
        Me.TextBox_DefaultLayout.TabIndex = 25
        Me.TextBox_DefaultLayout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(18, 85)
        Me.Label2.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 25)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Option #"
        '
        'ChkBoxPresenter
        '
        Me.ChkBoxPresenter.AutoSize = True
        Me.ChkBoxPresenter.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChkBoxPresenter.Location = New System.Drawing.Point(12, 325)
        Me.ChkBoxPresenter.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ChkBoxPresenter.Name = "ChkBoxPresenter"
        Me.ChkBoxPresenter.Size = New System.Drawing.Size(249, 29)
        Me.ChkBoxPresenter.TabIndex = 23
        Me.ChkBoxPresenter.Text = "Presenter Only Notes"
        Me.ChkBoxPresenter.UseVisualStyleBackColor = True
        '
        'ChkBoxParticipant
        '
        Me.ChkBoxParticipant.AutoSize = True
        Me.ChkBoxParticipant.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChkBoxParticipant.Location = New System.Drawing.Point(12, 369)
        Me.ChkBoxParticipant.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ChkBoxParticipant.Name = "ChkBoxParticipant"
        Me.ChkBoxParticipant.Size = New System.Drawing.Size(258, 29)
        Me.ChkBoxParticipant.TabIndex = 22
        Me.ChkBoxParticipant.Text = "Participant Only Notes"
        Me.ChkBoxParticipant.UseVisualStyleBackColor = True
        '
        'ChkBoxHideNotes
        '
        Me.ChkBoxHideNotes.AutoSize = True
        Me.ChkBoxHideNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChkBoxHideNotes.Location = New System.Drawing.Point(12, 502)
        Me.ChkBoxHideNotes.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ChkBoxHideNotes.Name = "ChkBoxHideNotes"
        Me.ChkBoxHideNotes.Size = New System.Drawing.Size(196, 29)
        Me.ChkBoxHideNotes.TabIndex = 20
        Me.ChkBoxHideNotes.Text = "Hide Notes Icon"
        Me.ChkBoxHideNotes.UseVisualStyleBackColor = True
        '
        'ChkBoxHideCapture
        '
        Me.ChkBoxHideCapture.AutoSize = True
        Me.ChkBoxHideCapture.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChkBoxHideCapture.Location = New System.Drawing.Point(12, 546)
        Me.ChkBoxHideCapture.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ChkBoxHideCapture.Name = "ChkBoxHideCapture"
        Me.ChkBoxHideCapture.Size = New System.Drawing.Size(274, 29)
        Me.ChkBoxHideCapture.TabIndex = 4
        Me.ChkBoxHideCapture.Text = "Hide Writing Space Icon"
        Me.ChkBoxHideCapture.UseVisualStyleBackColor = True
        '
        'ChkBoxHideSlide
        '
        Me.ChkBoxHideSlide.AutoSize = True
        Me.ChkBoxHideSlide.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.ChkBoxHideSlide.Location = New System.Drawing.Point(12, 458)
        Me.ChkBoxHideSlide.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ChkBoxHideSlide.Name = "ChkBoxHideSlide"
        Me.ChkBoxHideSlide.Size = New System.Drawing.Size(188, 29)
        Me.ChkBoxHideSlide.TabIndex = 3
        Me.ChkBoxHideSlide.Text = "Hide Slide Icon"
        Me.ChkBoxHideSlide.UseVisualStyleBackColor = True
        '
        'Button_Add_Selective
        '
        Me.Button_Add_Selective.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Add_Selective.Location = New System.Drawing.Point(188, 231)
        Me.Button_Add_Selective.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Add_Selective.Name = "Button_Add_Selective"
        Me.Button_Add_Selective.Size = New System.Drawing.Size(108, 44)
        Me.Button_Add_Selective.TabIndex = 17
        Me.Button_Add_Selective.Text = "Set"
        Me.Button_Add_Selective.UseVisualStyleBackColor = True
        '
        'Button_Lay_Selective
        '
        Me.Button_Lay_Selective.AutoSize = True
        Me.Button_Lay_Selective.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Lay_Selective.Location = New System.Drawing.Point(12, 140)
        Me.Button_Lay_Selective.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Lay_Selective.Name = "Button_Lay_Selective"
        Me.Button_Lay_Selective.Size = New System.Drawing.Size(267, 29)
        Me.Button_Lay_Selective.TabIndex = 15
        Me.Button_Lay_Selective.Text = "Selective Slides Layout"
        Me.Button_Lay_Selective.UseVisualStyleBackColor = True
        '
        'Button_Change_Default
        '
        Me.Button_Change_Default.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Change_Default.Location = New System.Drawing.Point(188, 75)
        Me.Button_Change_Default.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Change_Default.Name = "Button_Change_Default"
        Me.Button_Change_Default.Size = New System.Drawing.Size(108, 44)
        Me.Button_Change_Default.TabIndex = 14
        Me.Button_Change_Default.Text = "Set"
        Me.Button_Change_Default.UseVisualStyleBackColor = True
        '
        'Button_Lay_Default
        '
        Me.Button_Lay_Default.AutoSize = True
        Me.Button_Lay_Default.Checked = True
        Me.Button_Lay_Default.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Lay_Default.Location = New System.Drawing.Point(12, 37)
        Me.Button_Lay_Default.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Lay_Default.Name = "Button_Lay_Default"
        Me.Button_Lay_Default.Size = New System.Drawing.Size(237, 29)
        Me.Button_Lay_Default.TabIndex = 12
        Me.Button_Lay_Default.TabStop = True
        Me.Button_Lay_Default.Text = "Default for All Slides"
        Me.Button_Lay_Default.UseVisualStyleBackColor = True
        '
        'TextBox_Selective_Slides
        '
        Me.TextBox_Selective_Slides.Location = New System.Drawing.Point(96, 181)
        Me.TextBox_Selective_Slides.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.TextBox_Selective_Slides.Name = "TextBox_Selective_Slides"
        Me.TextBox_Selective_Slides.Size = New System.Drawing.Size(174, 31)
        Me.TextBox_Selective_Slides.TabIndex = 8
        '
        'Button_Remove_Selective
        '
        Me.Button_Remove_Selective.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Remove_Selective.Location = New System.Drawing.Point(12, 306)
        Me.Button_Remove_Selective.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Remove_Selective.Name = "Button_Remove_Selective"
        Me.Button_Remove_Selective.Size = New System.Drawing.Size(150, 44)
        Me.Button_Remove_Selective.TabIndex = 18
        Me.Button_Remove_Selective.Text = "Remove"
        Me.Button_Remove_Selective.UseVisualStyleBackColor = True
        '
        'MsgText
        '
        Me.MsgText.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MsgText.AutoSize = True
        Me.MsgText.ForeColor = System.Drawing.Color.Blue
        Me.MsgText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.MsgText.Location = New System.Drawing.Point(270, 894)
        Me.MsgText.Margin = New System.Windows.Forms.Padding(6, 0, 6, 0)
        Me.MsgText.Name = "MsgText"
        Me.MsgText.Size = New System.Drawing.Size(48, 25)
        Me.MsgText.TabIndex = 21
        Me.MsgText.Text = "111"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_TOC_Markers)
        Me.GroupBox1.Controls.Add(Me.HelpOnTopics)
        Me.GroupBox1.Controls.Add(Me.Button_Org_Selledor)
        Me.GroupBox1.Location = New System.Drawing.Point(886, 227)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox1.Size = New System.Drawing.Size(500, 208)
        Me.GroupBox1.TabIndex = 23
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Document's Table of Contents"
        '
        'Button_TOC_Markers
        '
        Me.Button_TOC_Markers.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_TOC_Markers.Location = New System.Drawing.Point(82, 83)
        Me.Button_TOC_Markers.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_TOC_Markers.Name = "Button_TOC_Markers"
        Me.Button_TOC_Markers.Size = New System.Drawing.Size(204, 90)
        Me.Button_TOC_Markers.TabIndex = 11
        Me.Button_TOC_Markers.Text = "Click to View or Adjust TOC Markers"
        Me.Button_TOC_Markers.UseVisualStyleBackColor = True
        '
        'HelpOnTopics
        '
        Me.HelpOnTopics.Image = My.Resources.Resources.Help
        Me.HelpOnTopics.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HelpOnTopics.Location = New System.Drawing.Point(364, 104)
        Me.HelpOnTopics.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.HelpOnTopics.Name = "HelpOnTopics"
        Me.HelpOnTopics.Size = New System.Drawing.Size(40, 38)
        Me.HelpOnTopics.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.HelpOnTopics.TabIndex = 10
        Me.HelpOnTopics.TabStop = False
        '
        'Button_Org_Selledor
        '
        Me.Button_Org_Selledor.AutoSize = True
        Me.Button_Org_Selledor.Checked = True
        Me.Button_Org_Selledor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Org_Selledor.Location = New System.Drawing.Point(12, 38)
        Me.Button_Org_Selledor.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Org_Selledor.Name = "Button_Org_Selledor"
        Me.Button_Org_Selledor.Size = New System.Drawing.Size(426, 29)
        Me.Button_Org_Selledor.TabIndex = 7
        Me.Button_Org_Selledor.TabStop = True
        Me.Button_Org_Selledor.Text = "Two level TOC outline is always created"
        Me.Button_Org_Selledor.UseVisualStyleBackColor = True
        '
        'Button_Continue_Settings
        '
        Me.Button_Continue_Settings.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Continue_Settings.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Continue_Settings.Location = New System.Drawing.Point(1224, 894)
        Me.Button_Continue_Settings.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Button_Continue_Settings.Name = "Button_Continue_Settings"
        Me.Button_Continue_Settings.Size = New System.Drawing.Size(150, 44)
        Me.Button_Continue_Settings.TabIndex = 25
        Me.Button_Continue_Settings.Text = "Continue"
        Me.Button_Continue_Settings.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.HelpOnRemove)
        Me.GroupBox6.Controls.Add(Me.ListBox1)
        Me.GroupBox6.Controls.Add(Me.Button_Remove_Selective)
        Me.GroupBox6.Location = New System.Drawing.Point(886, 446)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Padding = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.GroupBox6.Size = New System.Drawing.Size(500, 390)
        Me.GroupBox6.TabIndex = 32
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Your print instructions for this slide deck"
        '
        'HelpOnRemove
        '
        Me.HelpOnRemove.Image = My.Resources.Resources.Help
        Me.HelpOnRemove.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.HelpOnRemove.Location = New System.Drawing.Point(202, 312)
        Me.HelpOnRemove.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.HelpOnRemove.Name = "HelpOnRemove"
        Me.HelpOnRemove.Size = New System.Drawing.Size(40, 38)
        Me.HelpOnRemove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.HelpOnRemove.TabIndex = 19
        Me.HelpOnRemove.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.HorizontalScrollbar = True
        Me.ListBox1.ItemHeight = 25
        Me.ListBox1.Location = New System.Drawing.Point(12, 37)
        Me.ListBox1.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(472, 254)
        Me.ListBox1.TabIndex = 2
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.Image = My.Resources.Resources.Scripter
        Me.PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.PictureBox2.Location = New System.Drawing.Point(24, 850)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(194, 88)
        Me.PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox2.TabIndex = 69
        Me.PictureBox2.TabStop = False
        '
        'frmDocCreate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(12.0!, 25.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1408, 962)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox8)
        Me.Controls.Add(Me.MsgText)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.Button_Close_TaskPane)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button_Continue_Settings)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(6, 6, 6, 6)
        Me.Name = "frmDocCreate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Create Session Handouts"
        Me.TopMost = True
        Me.GroupBox8.ResumeLayout(False)
        Me.GroupBox8.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.HelpOnImages, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.HelpOnLayout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.HelpOnTopics, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.HelpOnRemove, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents ButtonTIF As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonPNG As System.Windows.Forms.RadioButton
    Friend WithEvents ButtonJPG As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents HelpOnImages As System.Windows.Forms.PictureBox
    Friend WithEvents Button300 As System.Windows.Forms.RadioButton
    Friend WithEvents Button220 As System.Windows.Forms.RadioButton
    Friend WithEvents Button150 As System.Windows.Forms.RadioButton
    Friend WithEvents Button96 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Orientation_Landscape As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Orientation_Portrait As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Doc_Subtitle As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Doc_Title As System.Windows.Forms.TextBox
    Friend WithEvents Button_Close_TaskPane As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkBoxPresenter As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxParticipant As System.Windows.Forms.CheckBox
    Friend WithEvents MsgText As System.Windows.Forms.Label
    Friend WithEvents ChkBoxHideNotes As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBoxHideCapture As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Remove_Selective As System.Windows.Forms.Button
    Friend WithEvents ChkBoxHideSlide As System.Windows.Forms.CheckBox
    Friend WithEvents Button_Add_Selective As System.Windows.Forms.Button
    Friend WithEvents Button_Lay_Selective As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Change_Default As System.Windows.Forms.Button
    Friend WithEvents Button_Lay_Default As System.Windows.Forms.RadioButton
    Friend WithEvents TextBox_Selective_Slides As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_TOC_Markers As System.Windows.Forms.Button
    Friend WithEvents HelpOnTopics As System.Windows.Forms.PictureBox
    Friend WithEvents Button_Org_Selledor As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Continue_Settings As System.Windows.Forms.Button
    Friend WithEvents ChkBoxCoverPage As System.Windows.Forms.CheckBox
    Friend WithEvents TextBox_SelectiveLayout As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBox_DefaultLayout As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents HelpOnRemove As System.Windows.Forms.PictureBox
    Friend WithEvents ChkBoxTime As System.Windows.Forms.CheckBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents ChkBoxProducer As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents HelpOnLayout As System.Windows.Forms.PictureBox
End Class
End Namespace
