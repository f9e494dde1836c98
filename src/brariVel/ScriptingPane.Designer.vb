Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ScriptingPane
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ScriptingPane))
        Me.MsgText = New System.Windows.Forms.Label()
        Me.Help_TaskPane = New System.Windows.Forms.PictureBox()
        Me.GroupBox_TemplateActions = New System.Windows.Forms.GroupBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Button_MarkSubtopic = New System.Windows.Forms.Button()
        Me.Button_MarkTopic = New System.Windows.Forms.Button()
        Me.Button_MarkTitle = New System.Windows.Forms.Button()
        Me.Button_RefreshNbrs = New System.Windows.Forms.Button()
        Me.Button_AddSlide = New System.Windows.Forms.Button()
        Me.GroupBox_NoteActions = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Pic_Time = New System.Windows.Forms.PictureBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox_Minutes = New System.Windows.Forms.TextBox()
        Me.Button_Validate = New System.Windows.Forms.Button()
        Me.Button_Participant = New System.Windows.Forms.Button()
        Me.Button_Presenter = New System.Windows.Forms.Button()
        Me.GroupBox_FinalActions = New System.Windows.Forms.GroupBox()
        Me.Button_GoFinal = New System.Windows.Forms.Button()
        Me.Radio_UpdatePPT = New System.Windows.Forms.RadioButton()
        Me.Radio_CreatePPT = New System.Windows.Forms.RadioButton()
        Me.GroupBox_TextFormatting = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Pic_Restart = New System.Windows.Forms.PictureBox()
        Me.Pic_Demote = New System.Windows.Forms.PictureBox()
        Me.Pic_Promote = New System.Windows.Forms.PictureBox()
        Me.Pic_Number = New System.Windows.Forms.PictureBox()
        Me.Pic_Bullet = New System.Windows.Forms.PictureBox()
        Me.Pic_Text = New System.Windows.Forms.PictureBox()
        Me.Pic_Title = New System.Windows.Forms.PictureBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Pic_Breakout = New System.Windows.Forms.PictureBox()
        Me.Pic_Poll = New System.Windows.Forms.PictureBox()
        Me.Pic_Files = New System.Windows.Forms.PictureBox()
        Me.Pic_Note = New System.Windows.Forms.PictureBox()
        Me.Pic_Ask = New System.Windows.Forms.PictureBox()
        Me.Pic_Tansition = New System.Windows.Forms.PictureBox()
        Me.Pic_Do = New System.Windows.Forms.PictureBox()
        Me.Pic_Say = New System.Windows.Forms.PictureBox()
        Me.Button_Producer = New System.Windows.Forms.Button()
        CType(Me.Help_TaskPane, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_TemplateActions.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox_NoteActions.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Pic_Time, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox_FinalActions.SuspendLayout()
        Me.GroupBox_TextFormatting.SuspendLayout()
        CType(Me.Pic_Restart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Demote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Promote, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Number, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Bullet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Text, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Title, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.Pic_Breakout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Poll, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Files, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Note, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Ask, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Tansition, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Do, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic_Say, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MsgText
        '
        resources.ApplyResources(Me.MsgText, "MsgText")
        Me.MsgText.ForeColor = System.Drawing.Color.Blue
        Me.MsgText.Name = "MsgText"
        '
        'Help_TaskPane
        '
        resources.ApplyResources(Me.Help_TaskPane, "Help_TaskPane")
        Me.Help_TaskPane.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Help_TaskPane.Image = Global.My.Resources.Resources.Help
        Me.Help_TaskPane.Name = "Help_TaskPane"
        Me.Help_TaskPane.TabStop = False
        '
        'GroupBox_TemplateActions
        '
        Me.GroupBox_TemplateActions.Controls.Add(Me.GroupBox1)
        Me.GroupBox_TemplateActions.Controls.Add(Me.Button_RefreshNbrs)
        Me.GroupBox_TemplateActions.Controls.Add(Me.Button_AddSlide)
        resources.ApplyResources(Me.GroupBox_TemplateActions, "GroupBox_TemplateActions")
        Me.GroupBox_TemplateActions.Name = "GroupBox_TemplateActions"
        Me.GroupBox_TemplateActions.TabStop = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Button_MarkSubtopic)
        Me.GroupBox1.Controls.Add(Me.Button_MarkTopic)
        Me.GroupBox1.Controls.Add(Me.Button_MarkTitle)
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Button_MarkSubtopic
        '
        Me.Button_MarkSubtopic.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_MarkSubtopic, "Button_MarkSubtopic")
        Me.Button_MarkSubtopic.Name = "Button_MarkSubtopic"
        Me.Button_MarkSubtopic.UseVisualStyleBackColor = True
        '
        'Button_MarkTopic
        '
        Me.Button_MarkTopic.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_MarkTopic, "Button_MarkTopic")
        Me.Button_MarkTopic.Name = "Button_MarkTopic"
        Me.Button_MarkTopic.UseVisualStyleBackColor = True
        '
        'Button_MarkTitle
        '
        Me.Button_MarkTitle.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_MarkTitle, "Button_MarkTitle")
        Me.Button_MarkTitle.Name = "Button_MarkTitle"
        Me.Button_MarkTitle.UseVisualStyleBackColor = True
        '
        'Button_RefreshNbrs
        '
        Me.Button_RefreshNbrs.BackColor = System.Drawing.SystemColors.Info
        Me.Button_RefreshNbrs.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_RefreshNbrs, "Button_RefreshNbrs")
        Me.Button_RefreshNbrs.Name = "Button_RefreshNbrs"
        Me.Button_RefreshNbrs.UseVisualStyleBackColor = False
        '
        'Button_AddSlide
        '
        Me.Button_AddSlide.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_AddSlide, "Button_AddSlide")
        Me.Button_AddSlide.Name = "Button_AddSlide"
        Me.Button_AddSlide.UseVisualStyleBackColor = True
        '
        'GroupBox_NoteActions
        '
        Me.GroupBox_NoteActions.Controls.Add(Me.Button_Producer)
        Me.GroupBox_NoteActions.Controls.Add(Me.GroupBox3)
        Me.GroupBox_NoteActions.Controls.Add(Me.Button_Validate)
        Me.GroupBox_NoteActions.Controls.Add(Me.Button_Participant)
        Me.GroupBox_NoteActions.Controls.Add(Me.Button_Presenter)
        resources.ApplyResources(Me.GroupBox_NoteActions, "GroupBox_NoteActions")
        Me.GroupBox_NoteActions.Name = "GroupBox_NoteActions"
        Me.GroupBox_NoteActions.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Pic_Time)
        Me.GroupBox3.Controls.Add(Me.Label18)
        Me.GroupBox3.Controls.Add(Me.TextBox_Minutes)
        resources.ApplyResources(Me.GroupBox3, "GroupBox3")
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.TabStop = False
        '
        'Pic_Time
        '
        Me.Pic_Time.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Time.Image = Global.My.Resources.Resources.TimeClockitaliclight
        resources.ApplyResources(Me.Pic_Time, "Pic_Time")
        Me.Pic_Time.Name = "Pic_Time"
        Me.Pic_Time.TabStop = False
        '
        'Label18
        '
        resources.ApplyResources(Me.Label18, "Label18")
        Me.Label18.Name = "Label18"
        '
        'TextBox_Minutes
        '
        resources.ApplyResources(Me.TextBox_Minutes, "TextBox_Minutes")
        Me.TextBox_Minutes.Name = "TextBox_Minutes"
        '
        'Button_Validate
        '
        Me.Button_Validate.BackColor = System.Drawing.SystemColors.GradientActiveCaption
        Me.Button_Validate.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_Validate, "Button_Validate")
        Me.Button_Validate.Name = "Button_Validate"
        Me.Button_Validate.UseVisualStyleBackColor = False
        '
        'Button_Participant
        '
        Me.Button_Participant.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_Participant, "Button_Participant")
        Me.Button_Participant.Name = "Button_Participant"
        Me.Button_Participant.UseVisualStyleBackColor = True
        '
        'Button_Presenter
        '
        Me.Button_Presenter.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_Presenter, "Button_Presenter")
        Me.Button_Presenter.Name = "Button_Presenter"
        Me.Button_Presenter.UseVisualStyleBackColor = True
        '
        'GroupBox_FinalActions
        '
        Me.GroupBox_FinalActions.Controls.Add(Me.Button_GoFinal)
        Me.GroupBox_FinalActions.Controls.Add(Me.Radio_UpdatePPT)
        Me.GroupBox_FinalActions.Controls.Add(Me.Radio_CreatePPT)
        resources.ApplyResources(Me.GroupBox_FinalActions, "GroupBox_FinalActions")
        Me.GroupBox_FinalActions.Name = "GroupBox_FinalActions"
        Me.GroupBox_FinalActions.TabStop = False
        '
        'Button_GoFinal
        '
        Me.Button_GoFinal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_GoFinal.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_GoFinal, "Button_GoFinal")
        Me.Button_GoFinal.Name = "Button_GoFinal"
        Me.Button_GoFinal.UseVisualStyleBackColor = False
        '
        'Radio_UpdatePPT
        '
        resources.ApplyResources(Me.Radio_UpdatePPT, "Radio_UpdatePPT")
        Me.Radio_UpdatePPT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Radio_UpdatePPT.Image = Global.My.Resources.Resources.PPT2003mini
        Me.Radio_UpdatePPT.Name = "Radio_UpdatePPT"
        Me.Radio_UpdatePPT.TabStop = True
        Me.Radio_UpdatePPT.UseVisualStyleBackColor = True
        '
        'Radio_CreatePPT
        '
        resources.ApplyResources(Me.Radio_CreatePPT, "Radio_CreatePPT")
        Me.Radio_CreatePPT.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Radio_CreatePPT.Image = Global.My.Resources.Resources.Ppt2007
        Me.Radio_CreatePPT.Name = "Radio_CreatePPT"
        Me.Radio_CreatePPT.TabStop = True
        Me.Radio_CreatePPT.UseVisualStyleBackColor = True
        '
        'GroupBox_TextFormatting
        '
        Me.GroupBox_TextFormatting.Controls.Add(Me.Label7)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Label6)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Label5)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Label4)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Label3)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Label2)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Label1)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Pic_Restart)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Pic_Demote)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Pic_Promote)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Pic_Number)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Pic_Bullet)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Pic_Text)
        Me.GroupBox_TextFormatting.Controls.Add(Me.Pic_Title)
        resources.ApplyResources(Me.GroupBox_TextFormatting, "GroupBox_TextFormatting")
        Me.GroupBox_TextFormatting.Name = "GroupBox_TextFormatting"
        Me.GroupBox_TextFormatting.TabStop = False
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
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'Pic_Restart
        '
        Me.Pic_Restart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Restart.Image = Global.My.Resources.Resources.RefreshAllitalic
        resources.ApplyResources(Me.Pic_Restart, "Pic_Restart")
        Me.Pic_Restart.Name = "Pic_Restart"
        Me.Pic_Restart.TabStop = False
        Me.Pic_Restart.Tag = "NoChgAvailable"
        '
        'Pic_Demote
        '
        Me.Pic_Demote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Demote.Image = Global.My.Resources.Resources.IndentItalic
        resources.ApplyResources(Me.Pic_Demote, "Pic_Demote")
        Me.Pic_Demote.Name = "Pic_Demote"
        Me.Pic_Demote.TabStop = False
        Me.Pic_Demote.Tag = "NoChgAvailable"
        '
        'Pic_Promote
        '
        Me.Pic_Promote.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Promote.Image = Global.My.Resources.Resources.OutdentItalic
        resources.ApplyResources(Me.Pic_Promote, "Pic_Promote")
        Me.Pic_Promote.Name = "Pic_Promote"
        Me.Pic_Promote.TabStop = False
        Me.Pic_Promote.Tag = "NoChgAvailable"
        '
        'Pic_Number
        '
        Me.Pic_Number.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Number.Image = Global.My.Resources.Resources.NumberListItalic
        resources.ApplyResources(Me.Pic_Number, "Pic_Number")
        Me.Pic_Number.Name = "Pic_Number"
        Me.Pic_Number.TabStop = False
        Me.Pic_Number.Tag = "NoChgAvailable"
        '
        'Pic_Bullet
        '
        Me.Pic_Bullet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Bullet.Image = Global.My.Resources.Resources.BulletListItalic
        resources.ApplyResources(Me.Pic_Bullet, "Pic_Bullet")
        Me.Pic_Bullet.Name = "Pic_Bullet"
        Me.Pic_Bullet.TabStop = False
        Me.Pic_Bullet.Tag = "NoChgAvailable"
        '
        'Pic_Text
        '
        Me.Pic_Text.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Text.Image = Global.My.Resources.Resources.RieditItalic
        resources.ApplyResources(Me.Pic_Text, "Pic_Text")
        Me.Pic_Text.Name = "Pic_Text"
        Me.Pic_Text.TabStop = False
        Me.Pic_Text.Tag = "NoChgAvailable"
        '
        'Pic_Title
        '
        Me.Pic_Title.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Title.Image = Global.My.Resources.Resources.PencilReitalic
        resources.ApplyResources(Me.Pic_Title, "Pic_Title")
        Me.Pic_Title.Name = "Pic_Title"
        Me.Pic_Title.TabStop = False
        Me.Pic_Title.Tag = "NoChgAvailable"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Pic_Breakout)
        Me.GroupBox2.Controls.Add(Me.Pic_Poll)
        Me.GroupBox2.Controls.Add(Me.Pic_Files)
        Me.GroupBox2.Controls.Add(Me.Pic_Note)
        Me.GroupBox2.Controls.Add(Me.Pic_Ask)
        Me.GroupBox2.Controls.Add(Me.Pic_Tansition)
        Me.GroupBox2.Controls.Add(Me.Pic_Do)
        Me.GroupBox2.Controls.Add(Me.Pic_Say)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'Label16
        '
        resources.ApplyResources(Me.Label16, "Label16")
        Me.Label16.Name = "Label16"
        '
        'Label15
        '
        resources.ApplyResources(Me.Label15, "Label15")
        Me.Label15.Name = "Label15"
        '
        'Label14
        '
        resources.ApplyResources(Me.Label14, "Label14")
        Me.Label14.Name = "Label14"
        '
        'Label12
        '
        resources.ApplyResources(Me.Label12, "Label12")
        Me.Label12.Name = "Label12"
        '
        'Label11
        '
        resources.ApplyResources(Me.Label11, "Label11")
        Me.Label11.Name = "Label11"
        '
        'Label10
        '
        resources.ApplyResources(Me.Label10, "Label10")
        Me.Label10.Name = "Label10"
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
        'Pic_Breakout
        '
        Me.Pic_Breakout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Breakout.Image = Global.My.Resources.Resources.GroupItalicLight
        resources.ApplyResources(Me.Pic_Breakout, "Pic_Breakout")
        Me.Pic_Breakout.Name = "Pic_Breakout"
        Me.Pic_Breakout.TabStop = False
        '
        'Pic_Poll
        '
        Me.Pic_Poll.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Poll.Image = Global.My.Resources.Resources.PieChartItalicLight
        resources.ApplyResources(Me.Pic_Poll, "Pic_Poll")
        Me.Pic_Poll.Name = "Pic_Poll"
        Me.Pic_Poll.TabStop = False
        '
        'Pic_Files
        '
        Me.Pic_Files.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Files.Image = Global.My.Resources.Resources.BlankPageitalic
        resources.ApplyResources(Me.Pic_Files, "Pic_Files")
        Me.Pic_Files.Name = "Pic_Files"
        Me.Pic_Files.TabStop = False
        '
        'Pic_Note
        '
        Me.Pic_Note.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Note.Image = Global.My.Resources.Resources.Notebookitalic
        resources.ApplyResources(Me.Pic_Note, "Pic_Note")
        Me.Pic_Note.Name = "Pic_Note"
        Me.Pic_Note.TabStop = False
        '
        'Pic_Ask
        '
        Me.Pic_Ask.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Ask.Image = Global.My.Resources.Resources.SpeakerItalicMark
        resources.ApplyResources(Me.Pic_Ask, "Pic_Ask")
        Me.Pic_Ask.Name = "Pic_Ask"
        Me.Pic_Ask.TabStop = False
        '
        'Pic_Tansition
        '
        Me.Pic_Tansition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Tansition.Image = Global.My.Resources.Resources.ArrowWhiteItalicNew
        resources.ApplyResources(Me.Pic_Tansition, "Pic_Tansition")
        Me.Pic_Tansition.Name = "Pic_Tansition"
        Me.Pic_Tansition.TabStop = False
        '
        'Pic_Do
        '
        Me.Pic_Do.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Do.Image = Global.My.Resources.Resources.SpeakerItalic
        resources.ApplyResources(Me.Pic_Do, "Pic_Do")
        Me.Pic_Do.Name = "Pic_Do"
        Me.Pic_Do.TabStop = False
        '
        'Pic_Say
        '
        Me.Pic_Say.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Pic_Say.Image = Global.My.Resources.Resources.NotePageAsidesItalic
        resources.ApplyResources(Me.Pic_Say, "Pic_Say")
        Me.Pic_Say.Name = "Pic_Say"
        Me.Pic_Say.TabStop = False
        '
        'Button_Producer
        '
        Me.Button_Producer.Cursor = System.Windows.Forms.Cursors.Hand
        resources.ApplyResources(Me.Button_Producer, "Button_Producer")
        Me.Button_Producer.Name = "Button_Producer"
        Me.Button_Producer.UseVisualStyleBackColor = True
        '
        'ScriptingPane
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox_FinalActions)
        Me.Controls.Add(Me.GroupBox_TextFormatting)
        Me.Controls.Add(Me.MsgText)
        Me.Controls.Add(Me.Help_TaskPane)
        Me.Controls.Add(Me.GroupBox_NoteActions)
        Me.Controls.Add(Me.GroupBox_TemplateActions)
        Me.Name = "ScriptingPane"
        CType(Me.Help_TaskPane, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_TemplateActions.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox_NoteActions.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Pic_Time, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox_FinalActions.ResumeLayout(False)
        Me.GroupBox_FinalActions.PerformLayout()
        Me.GroupBox_TextFormatting.ResumeLayout(False)
        Me.GroupBox_TextFormatting.PerformLayout()
        CType(Me.Pic_Restart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Demote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Promote, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Number, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Bullet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Text, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Title, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.Pic_Breakout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Poll, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Files, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Note, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Ask, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Tansition, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Do, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic_Say, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Help_TaskPane As System.Windows.Forms.PictureBox
    Friend WithEvents MsgText As System.Windows.Forms.Label
    Friend WithEvents GroupBox_TemplateActions As System.Windows.Forms.GroupBox
    Friend WithEvents Button_MarkSubtopic As System.Windows.Forms.Button
    Friend WithEvents Button_MarkTopic As System.Windows.Forms.Button
    Friend WithEvents Button_MarkTitle As System.Windows.Forms.Button
    Friend WithEvents Button_RefreshNbrs As System.Windows.Forms.Button
    Friend WithEvents Button_AddSlide As System.Windows.Forms.Button
    Friend WithEvents GroupBox_NoteActions As System.Windows.Forms.GroupBox
    Friend WithEvents Button_Participant As System.Windows.Forms.Button
    Friend WithEvents Button_Presenter As System.Windows.Forms.Button
    Friend WithEvents GroupBox_FinalActions As System.Windows.Forms.GroupBox
    Friend WithEvents Button_GoFinal As System.Windows.Forms.Button
    Friend WithEvents Radio_UpdatePPT As System.Windows.Forms.RadioButton
    Friend WithEvents Radio_CreatePPT As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_TextFormatting As System.Windows.Forms.GroupBox
    Friend WithEvents Pic_Text As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Title As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Restart As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Demote As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Promote As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Number As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Bullet As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button_Validate As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Pic_Breakout As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Poll As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Files As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Note As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Ask As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Tansition As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Do As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Say As System.Windows.Forms.PictureBox
    Friend WithEvents Pic_Time As System.Windows.Forms.PictureBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Minutes As System.Windows.Forms.TextBox
    Friend WithEvents Button_Producer As System.Windows.Forms.Button

End Class
End Namespace
