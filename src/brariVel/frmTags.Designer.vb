Namespace brariVel
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTags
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTags))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.EraseTOCMarkers = New System.Windows.Forms.PictureBox()
        Me.MsgText = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TopicName = New System.Windows.Forms.TextBox()
        Me.Help = New System.Windows.Forms.PictureBox()
        Me.ExtractToggle = New System.Windows.Forms.PictureBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.AddSubTopic = New System.Windows.Forms.PictureBox()
        Me.AddTopic = New System.Windows.Forms.PictureBox()
        Me.ReplaceName = New System.Windows.Forms.PictureBox()
        Me.RemoveTopic = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MoveDown = New System.Windows.Forms.PictureBox()
        Me.RemoveSubTopic = New System.Windows.Forms.PictureBox()
        Me.MoveUp = New System.Windows.Forms.PictureBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.SaveChanges = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.EraseTOCMarkers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.Help, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ExtractToggle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddSubTopic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AddTopic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReplaceName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RemoveTopic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoveDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.RemoveSubTopic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoveUp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SaveChanges, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        resources.ApplyResources(Me.TableLayoutPanel1, "TableLayoutPanel1")
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 1, 1)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        '
        'Panel1
        '
        resources.ApplyResources(Me.Panel1, "Panel1")
        Me.Panel1.Controls.Add(Me.GroupBox2)
        Me.Panel1.Name = "Panel1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ListBox1)
        resources.ApplyResources(Me.GroupBox2, "GroupBox2")
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.TabStop = False
        '
        'ListBox1
        '
        Me.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListBox1.FormattingEnabled = True
        resources.ApplyResources(Me.ListBox1, "ListBox1")
        Me.ListBox1.Name = "ListBox1"
        '
        'Panel3
        '
        resources.ApplyResources(Me.Panel3, "Panel3")
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.EraseTOCMarkers)
        Me.Panel3.Controls.Add(Me.MsgText)
        Me.Panel3.Name = "Panel3"
        '
        'Label4
        '
        resources.ApplyResources(Me.Label4, "Label4")
        Me.Label4.Name = "Label4"
        '
        'EraseTOCMarkers
        '
        resources.ApplyResources(Me.EraseTOCMarkers, "EraseTOCMarkers")
        Me.EraseTOCMarkers.Image = Global.My.Resources.Resources.event_erase
        Me.EraseTOCMarkers.Name = "EraseTOCMarkers"
        Me.EraseTOCMarkers.TabStop = False
        '
        'MsgText
        '
        resources.ApplyResources(Me.MsgText, "MsgText")
        Me.MsgText.ForeColor = System.Drawing.Color.Blue
        Me.MsgText.Name = "MsgText"
        '
        'Panel2
        '
        resources.ApplyResources(Me.Panel2, "Panel2")
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Name = "Panel2"
        '
        'GroupBox1
        '
        resources.ApplyResources(Me.GroupBox1, "GroupBox1")
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.TopicName)
        Me.GroupBox1.Controls.Add(Me.Help)
        Me.GroupBox1.Controls.Add(Me.ExtractToggle)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.AddSubTopic)
        Me.GroupBox1.Controls.Add(Me.AddTopic)
        Me.GroupBox1.Controls.Add(Me.ReplaceName)
        Me.GroupBox1.Controls.Add(Me.RemoveTopic)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.MoveDown)
        Me.GroupBox1.Controls.Add(Me.RemoveSubTopic)
        Me.GroupBox1.Controls.Add(Me.MoveUp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.TabStop = False
        '
        'Label7
        '
        resources.ApplyResources(Me.Label7, "Label7")
        Me.Label7.Name = "Label7"
        '
        'TopicName
        '
        resources.ApplyResources(Me.TopicName, "TopicName")
        Me.TopicName.Name = "TopicName"
        '
        'Help
        '
        resources.ApplyResources(Me.Help, "Help")
        Me.Help.Image = Global.My.Resources.Resources.Help
        Me.Help.Name = "Help"
        Me.Help.TabStop = False
        '
        'ExtractToggle
        '
        Me.ExtractToggle.Image = Global.My.Resources.Resources.cancel
        resources.ApplyResources(Me.ExtractToggle, "ExtractToggle")
        Me.ExtractToggle.Name = "ExtractToggle"
        Me.ExtractToggle.TabStop = False
        '
        'Label6
        '
        resources.ApplyResources(Me.Label6, "Label6")
        Me.Label6.Name = "Label6"
        '
        'AddSubTopic
        '
        Me.AddSubTopic.Image = Global.My.Resources.Resources.add_button
        resources.ApplyResources(Me.AddSubTopic, "AddSubTopic")
        Me.AddSubTopic.Name = "AddSubTopic"
        Me.AddSubTopic.TabStop = False
        '
        'AddTopic
        '
        Me.AddTopic.Image = Global.My.Resources.Resources.add_button
        resources.ApplyResources(Me.AddTopic, "AddTopic")
        Me.AddTopic.Name = "AddTopic"
        Me.AddTopic.TabStop = False
        '
        'ReplaceName
        '
        Me.ReplaceName.Image = Global.My.Resources.Resources.replace
        resources.ApplyResources(Me.ReplaceName, "ReplaceName")
        Me.ReplaceName.Name = "ReplaceName"
        Me.ReplaceName.TabStop = False
        '
        'RemoveTopic
        '
        Me.RemoveTopic.Image = Global.My.Resources.Resources.remove_button
        resources.ApplyResources(Me.RemoveTopic, "RemoveTopic")
        Me.RemoveTopic.Name = "RemoveTopic"
        Me.RemoveTopic.TabStop = False
        '
        'Label5
        '
        resources.ApplyResources(Me.Label5, "Label5")
        Me.Label5.Name = "Label5"
        '
        'Label1
        '
        resources.ApplyResources(Me.Label1, "Label1")
        Me.Label1.Name = "Label1"
        '
        'MoveDown
        '
        Me.MoveDown.Image = Global.My.Resources.Resources.nav_green_down
        resources.ApplyResources(Me.MoveDown, "MoveDown")
        Me.MoveDown.Name = "MoveDown"
        Me.MoveDown.TabStop = False
        '
        'RemoveSubTopic
        '
        Me.RemoveSubTopic.Image = Global.My.Resources.Resources.remove_button
        resources.ApplyResources(Me.RemoveSubTopic, "RemoveSubTopic")
        Me.RemoveSubTopic.Name = "RemoveSubTopic"
        Me.RemoveSubTopic.TabStop = False
        '
        'MoveUp
        '
        Me.MoveUp.Image = Global.My.Resources.Resources.nav_green_up
        resources.ApplyResources(Me.MoveUp, "MoveUp")
        Me.MoveUp.Name = "MoveUp"
        Me.MoveUp.TabStop = False
        '
        'Label2
        '
        resources.ApplyResources(Me.Label2, "Label2")
        Me.Label2.Name = "Label2"
        '
        'Label9
        '
        resources.ApplyResources(Me.Label9, "Label9")
        Me.Label9.Name = "Label9"
        '
        'Panel6
        '
        resources.ApplyResources(Me.Panel6, "Panel6")
        Me.Panel6.Controls.Add(Me.PictureBox1)
        Me.Panel6.Controls.Add(Me.Label8)
        Me.Panel6.Controls.Add(Me.SaveChanges)
        Me.Panel6.Controls.Add(Me.Label3)
        Me.Panel6.Name = "Panel6"
        '
        'PictureBox1
        '
        resources.ApplyResources(Me.PictureBox1, "PictureBox1")
        Me.PictureBox1.Image = Global.My.Resources.Resources.bas_Close
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.TabStop = False
        '
        'Label8
        '
        resources.ApplyResources(Me.Label8, "Label8")
        Me.Label8.Name = "Label8"
        '
        'SaveChanges
        '
        resources.ApplyResources(Me.SaveChanges, "SaveChanges")
        Me.SaveChanges.Image = Global.My.Resources.Resources.save
        Me.SaveChanges.Name = "SaveChanges"
        Me.SaveChanges.TabStop = False
        '
        'Label3
        '
        resources.ApplyResources(Me.Label3, "Label3")
        Me.Label3.Name = "Label3"
        '
        'frmTags
        '
        resources.ApplyResources(Me, "$this")
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "frmTags"
        Me.TopMost = True
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.EraseTOCMarkers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.Help, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ExtractToggle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddSubTopic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AddTopic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReplaceName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RemoveTopic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoveDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RemoveSubTopic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoveUp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SaveChanges, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel3 As Panel
    Friend WithEvents Panel6 As Panel
    Friend WithEvents Label9 As Label
    Friend WithEvents TopicName As TextBox
    Friend WithEvents MsgText As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents AddTopic As PictureBox
    Friend WithEvents RemoveTopic As PictureBox
    Friend WithEvents Label2 As Label
    Friend WithEvents RemoveSubTopic As PictureBox
    Friend WithEvents AddSubTopic As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents MoveDown As PictureBox
    Friend WithEvents MoveUp As PictureBox
    Friend WithEvents ReplaceName As PictureBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ExtractToggle As PictureBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Help As PictureBox
    Friend WithEvents SaveChanges As PictureBox
    Friend WithEvents Label3 As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents EraseTOCMarkers As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label8 As Label
End Class
End Namespace
