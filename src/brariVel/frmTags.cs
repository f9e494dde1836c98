/*
 * Lets the user edit a presentation's table-of-contents markers from a form opened in the Word
 * add-in. On Load it minimizes the active Word document window, attaches to the running PowerPoint
 * instance and fills ListBox1 with one text row per marker and per slide title, taking them from
 * slide tags, from PowerPoint sections or from slide layouts. The edit handlers only rewrite those
 * rows and set the xtMade flag; nothing reaches PowerPoint until SaveChanges_Click parses the rows
 * top to bottom, adds tags to slides and saves the presentation. Row prefixes such as "Topic:   ",
 * "S:   ", "T:   " and "Extract:   " are the only link between list and slides, so saving,
 * removal, renaming, extract toggling and erasing all match them by substring. Closing with xtMade
 * set offers to save, and disposal restores the Word and PowerPoint windows.
 */
using System;
using System.Diagnostics;
using System.Drawing;
using System.Windows.Forms;
using Microsoft.VisualStudio.Tools.Applications.Runtime;

using PowerPoint = Microsoft.Office.Interop.PowerPoint;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.Office.Interop.Word;
using Microsoft.Office.Interop.PowerPoint;
using System.Runtime.InteropServices;

namespace brariVel
{


	[Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public partial class frmTags : System.Windows.Forms.Form
	{
		//Form overrides dispose to clean up the component list.
		[DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			// The finally block makes the base Form dispose run even when disposing the component
			// container throws.
			try {
				// The container is released only on an explicit Dispose(true); the null check
				// covers a form built without one.
				if (disposing && components != null) {
					components.Dispose();
				}
			} finally {
				base.Dispose(disposing);
			}
		}

		//Required by the Windows Form Designer
		private System.ComponentModel.IContainer components = null;
		/// <summary>
		/// Backing fields for the control properties below. InitializeComponent assigns every
		/// control through its property and not through these fields, so the setters that wire
		/// event handlers run.
		/// </summary>
		private System.Windows.Forms.TableLayoutPanel withEventsField_TableLayoutPanel1;
		private System.Windows.Forms.Panel withEventsField_Panel1;
		private System.Windows.Forms.Panel withEventsField_Panel3;
		private System.Windows.Forms.Panel withEventsField_Panel6;
		private System.Windows.Forms.Label withEventsField_Label9;
		private System.Windows.Forms.TextBox withEventsField_TopicName;
		private System.Windows.Forms.Label withEventsField_MsgText;
		private System.Windows.Forms.Panel withEventsField_Panel2;
		private System.Windows.Forms.PictureBox withEventsField_AddTopic;
		private System.Windows.Forms.PictureBox withEventsField_RemoveTopic;
		private System.Windows.Forms.Label withEventsField_Label2;
		private System.Windows.Forms.PictureBox withEventsField_RemoveSubTopic;
		private System.Windows.Forms.PictureBox withEventsField_AddSubTopic;
		private System.Windows.Forms.Label withEventsField_Label1;
		private System.Windows.Forms.PictureBox withEventsField_MoveDown;
		private System.Windows.Forms.PictureBox withEventsField_MoveUp;
		private System.Windows.Forms.PictureBox withEventsField_ReplaceName;
		private System.Windows.Forms.Label withEventsField_Label5;
		private System.Windows.Forms.PictureBox withEventsField_ExtractToggle;
		private System.Windows.Forms.Label withEventsField_Label6;
		private System.Windows.Forms.PictureBox withEventsField_Help;
		private System.Windows.Forms.PictureBox withEventsField_SaveChanges;
		private System.Windows.Forms.Label withEventsField_Label3;
		private System.Windows.Forms.GroupBox withEventsField_GroupBox1;
		private System.Windows.Forms.GroupBox withEventsField_GroupBox2;
		private System.Windows.Forms.ListBox withEventsField_ListBox1;
		private System.Windows.Forms.PictureBox withEventsField_EraseTOCMarkers;
		private System.Windows.Forms.Label withEventsField_Label4;
		private System.Windows.Forms.Label withEventsField_Label7;
		private System.Windows.Forms.PictureBox withEventsField_PictureBox1;
		private System.Windows.Forms.Label withEventsField_Label8;
		// NOTE: The following procedure is required by the Windows Form Designer
		// It can be modified using the Windows Form Designer.  
		// Do not modify it using the code editor.
		[DebuggerStepThrough()]
		private void InitializeComponent()
		{
			var resources = new System.ComponentModel.ComponentResourceManager(typeof(frmTags));
			this.TableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
			this.Panel1 = new System.Windows.Forms.Panel();
			this.GroupBox2 = new System.Windows.Forms.GroupBox();
			this.ListBox1 = new System.Windows.Forms.ListBox();
			this.Panel3 = new System.Windows.Forms.Panel();
			this.Label4 = new System.Windows.Forms.Label();
			this.EraseTOCMarkers = new System.Windows.Forms.PictureBox();
			this.MsgText = new System.Windows.Forms.Label();
			this.Panel2 = new System.Windows.Forms.Panel();
			this.GroupBox1 = new System.Windows.Forms.GroupBox();
			this.Label7 = new System.Windows.Forms.Label();
			this.TopicName = new System.Windows.Forms.TextBox();
			this.Help = new System.Windows.Forms.PictureBox();
			this.ExtractToggle = new System.Windows.Forms.PictureBox();
			this.Label6 = new System.Windows.Forms.Label();
			this.AddSubTopic = new System.Windows.Forms.PictureBox();
			this.AddTopic = new System.Windows.Forms.PictureBox();
			this.ReplaceName = new System.Windows.Forms.PictureBox();
			this.RemoveTopic = new System.Windows.Forms.PictureBox();
			this.Label5 = new System.Windows.Forms.Label();
			this.Label1 = new System.Windows.Forms.Label();
			this.MoveDown = new System.Windows.Forms.PictureBox();
			this.RemoveSubTopic = new System.Windows.Forms.PictureBox();
			this.MoveUp = new System.Windows.Forms.PictureBox();
			this.Label2 = new System.Windows.Forms.Label();
			this.Label9 = new System.Windows.Forms.Label();
			this.Panel6 = new System.Windows.Forms.Panel();
			this.PictureBox1 = new System.Windows.Forms.PictureBox();
			this.Label8 = new System.Windows.Forms.Label();
			this.SaveChanges = new System.Windows.Forms.PictureBox();
			this.Label3 = new System.Windows.Forms.Label();
			this.TableLayoutPanel1.SuspendLayout();
			this.Panel1.SuspendLayout();
			this.GroupBox2.SuspendLayout();
			this.Panel3.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)this.EraseTOCMarkers).BeginInit();
			this.Panel2.SuspendLayout();
			this.GroupBox1.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)this.Help).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.ExtractToggle).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.AddSubTopic).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.AddTopic).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.ReplaceName).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.RemoveTopic).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.MoveDown).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.RemoveSubTopic).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.MoveUp).BeginInit();
			this.Panel6.SuspendLayout();
			((System.ComponentModel.ISupportInitialize)this.PictureBox1).BeginInit();
			((System.ComponentModel.ISupportInitialize)this.SaveChanges).BeginInit();
			this.SuspendLayout();
			resources.ApplyResources(this.TableLayoutPanel1, "TableLayoutPanel1");
			this.TableLayoutPanel1.Controls.Add(this.Panel1, 0, 0);
			this.TableLayoutPanel1.Controls.Add(this.Panel3, 0, 1);
			this.TableLayoutPanel1.Controls.Add(this.Panel2, 1, 0);
			this.TableLayoutPanel1.Controls.Add(this.Panel6, 1, 1);
			this.TableLayoutPanel1.Name = "TableLayoutPanel1";
			resources.ApplyResources(this.Panel1, "Panel1");
			this.Panel1.Controls.Add(this.GroupBox2);
			this.Panel1.Name = "Panel1";
			this.GroupBox2.Controls.Add(this.ListBox1);
			resources.ApplyResources(this.GroupBox2, "GroupBox2");
			this.GroupBox2.Name = "GroupBox2";
			this.GroupBox2.TabStop = false;
			this.ListBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle;
			this.ListBox1.FormattingEnabled = true;
			resources.ApplyResources(this.ListBox1, "ListBox1");
			this.ListBox1.Name = "ListBox1";
			resources.ApplyResources(this.Panel3, "Panel3");
			this.Panel3.Controls.Add(this.Label4);
			this.Panel3.Controls.Add(this.EraseTOCMarkers);
			this.Panel3.Controls.Add(this.MsgText);
			this.Panel3.Name = "Panel3";
			resources.ApplyResources(this.Label4, "Label4");
			this.Label4.Name = "Label4";
			resources.ApplyResources(this.EraseTOCMarkers, "EraseTOCMarkers");
			this.EraseTOCMarkers.Image = App.Resources.Resources2.LocalizedImage7050();
			this.EraseTOCMarkers.Name = "EraseTOCMarkers";
			this.EraseTOCMarkers.TabStop = false;
			resources.ApplyResources(this.MsgText, "MsgText");
			this.MsgText.ForeColor = System.Drawing.Color.Blue;
			this.MsgText.Name = "MsgText";
			resources.ApplyResources(this.Panel2, "Panel2");
			this.Panel2.Controls.Add(this.GroupBox1);
			this.Panel2.Name = "Panel2";
			resources.ApplyResources(this.GroupBox1, "GroupBox1");
			this.GroupBox1.Controls.Add(this.Label7);
			this.GroupBox1.Controls.Add(this.TopicName);
			this.GroupBox1.Controls.Add(this.Help);
			this.GroupBox1.Controls.Add(this.ExtractToggle);
			this.GroupBox1.Controls.Add(this.Label6);
			this.GroupBox1.Controls.Add(this.AddSubTopic);
			this.GroupBox1.Controls.Add(this.AddTopic);
			this.GroupBox1.Controls.Add(this.ReplaceName);
			this.GroupBox1.Controls.Add(this.RemoveTopic);
			this.GroupBox1.Controls.Add(this.Label5);
			this.GroupBox1.Controls.Add(this.Label1);
			this.GroupBox1.Controls.Add(this.MoveDown);
			this.GroupBox1.Controls.Add(this.RemoveSubTopic);
			this.GroupBox1.Controls.Add(this.MoveUp);
			this.GroupBox1.Controls.Add(this.Label2);
			this.GroupBox1.Controls.Add(this.Label9);
			this.GroupBox1.Name = "GroupBox1";
			this.GroupBox1.TabStop = false;
			resources.ApplyResources(this.Label7, "Label7");
			this.Label7.Name = "Label7";
			resources.ApplyResources(this.TopicName, "TopicName");
			this.TopicName.Name = "TopicName";
			resources.ApplyResources(this.Help, "Help");
			this.Help.Image = (System.Drawing.Image)App.Resources.Resources2.Help;
			this.Help.Name = "Help";
			this.Help.TabStop = false;
			this.ExtractToggle.Image = App.Resources.Resources2.BitmapResource746();
			resources.ApplyResources(this.ExtractToggle, "ExtractToggle");
			this.ExtractToggle.Name = "ExtractToggle";
			this.ExtractToggle.TabStop = false;
			resources.ApplyResources(this.Label6, "Label6");
			this.Label6.Name = "Label6";
			this.AddSubTopic.Image = App.Resources.Resources2.BitmapResource430();
			resources.ApplyResources(this.AddSubTopic, "AddSubTopic");
			this.AddSubTopic.Name = "AddSubTopic";
			this.AddSubTopic.TabStop = false;
			this.AddTopic.Image = App.Resources.Resources2.BitmapResource430();
			resources.ApplyResources(this.AddTopic, "AddTopic");
			this.AddTopic.Name = "AddTopic";
			this.AddTopic.TabStop = false;
			this.ReplaceName.Image = App.Resources.Resources2.ImageResource17684();
			resources.ApplyResources(this.ReplaceName, "ReplaceName");
			this.ReplaceName.Name = "ReplaceName";
			this.ReplaceName.TabStop = false;
			this.RemoveTopic.Image = App.Resources.Resources2.ImageResource17654();
			resources.ApplyResources(this.RemoveTopic, "RemoveTopic");
			this.RemoveTopic.Name = "RemoveTopic";
			this.RemoveTopic.TabStop = false;
			resources.ApplyResources(this.Label5, "Label5");
			this.Label5.Name = "Label5";
			resources.ApplyResources(this.Label1, "Label1");
			this.Label1.Name = "Label1";
			this.MoveDown.Image = App.Resources.Resources2.GetBitmap24();
			resources.ApplyResources(this.MoveDown, "MoveDown");
			this.MoveDown.Name = "MoveDown";
			this.MoveDown.TabStop = false;
			this.RemoveSubTopic.Image = App.Resources.Resources2.ImageResource17654();
			resources.ApplyResources(this.RemoveSubTopic, "RemoveSubTopic");
			this.RemoveSubTopic.Name = "RemoveSubTopic";
			this.RemoveSubTopic.TabStop = false;
			this.MoveUp.Image = App.Resources.Resources2.GetBitmap25();
			resources.ApplyResources(this.MoveUp, "MoveUp");
			this.MoveUp.Name = "MoveUp";
			this.MoveUp.TabStop = false;
			resources.ApplyResources(this.Label2, "Label2");
			this.Label2.Name = "Label2";
			resources.ApplyResources(this.Label9, "Label9");
			this.Label9.Name = "Label9";
			resources.ApplyResources(this.Panel6, "Panel6");
			this.Panel6.Controls.Add(this.PictureBox1);
			this.Panel6.Controls.Add(this.Label8);
			this.Panel6.Controls.Add(this.SaveChanges);
			this.Panel6.Controls.Add(this.Label3);
			this.Panel6.Name = "Panel6";
			resources.ApplyResources(this.PictureBox1, "PictureBox1");
			this.PictureBox1.Image = App.Resources.Resources2.BitmapResource550();
			this.PictureBox1.Name = "PictureBox1";
			this.PictureBox1.TabStop = false;
			resources.ApplyResources(this.Label8, "Label8");
			this.Label8.Name = "Label8";
			resources.ApplyResources(this.SaveChanges, "SaveChanges");
			this.SaveChanges.Image = App.Resources.Resources2.ImageResource012();
			this.SaveChanges.Name = "SaveChanges";
			this.SaveChanges.TabStop = false;
			resources.ApplyResources(this.Label3, "Label3");
			this.Label3.Name = "Label3";
			resources.ApplyResources(this, "$this");
			this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
			this.Controls.Add(this.TableLayoutPanel1);
			this.Name = "frmMain";
			this.TopMost = true;
			this.TableLayoutPanel1.ResumeLayout(false);
			this.TableLayoutPanel1.PerformLayout();
			this.Panel1.ResumeLayout(false);
			this.GroupBox2.ResumeLayout(false);
			this.Panel3.ResumeLayout(false);
			this.Panel3.PerformLayout();
			((System.ComponentModel.ISupportInitialize)this.EraseTOCMarkers).EndInit();
			this.Panel2.ResumeLayout(false);
			this.GroupBox1.ResumeLayout(false);
			this.GroupBox1.PerformLayout();
			((System.ComponentModel.ISupportInitialize)this.Help).EndInit();
			((System.ComponentModel.ISupportInitialize)this.ExtractToggle).EndInit();
			((System.ComponentModel.ISupportInitialize)this.AddSubTopic).EndInit();
			((System.ComponentModel.ISupportInitialize)this.AddTopic).EndInit();
			((System.ComponentModel.ISupportInitialize)this.ReplaceName).EndInit();
			((System.ComponentModel.ISupportInitialize)this.RemoveTopic).EndInit();
			((System.ComponentModel.ISupportInitialize)this.MoveDown).EndInit();
			((System.ComponentModel.ISupportInitialize)this.RemoveSubTopic).EndInit();
			((System.ComponentModel.ISupportInitialize)this.MoveUp).EndInit();
			this.Panel6.ResumeLayout(false);
			this.Panel6.PerformLayout();
			((System.ComponentModel.ISupportInitialize)this.PictureBox1).EndInit();
			((System.ComponentModel.ISupportInitialize)this.SaveChanges).EndInit();
			this.ResumeLayout(false);
		}
		/// <summary>
		/// Plain wrapper over its backing field; Synchronized makes the setter lock on the form
		/// instance while it stores the value.
		/// </summary>
		internal virtual System.Windows.Forms.TableLayoutPanel TableLayoutPanel1 {
			get { return withEventsField_TableLayoutPanel1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_TableLayoutPanel1 = value; }
		}
		internal virtual System.Windows.Forms.Panel Panel1 {
			get { return withEventsField_Panel1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Panel1 = value; }
		}
		internal virtual System.Windows.Forms.Panel Panel3 {
			get { return withEventsField_Panel3; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Panel3 = value; }
		}
		internal virtual System.Windows.Forms.Panel Panel6 {
			get { return withEventsField_Panel6; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Panel6 = value; }
		}
		internal virtual System.Windows.Forms.Label Label9 {
			get { return withEventsField_Label9; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Label9 = value; }
		}
		internal virtual System.Windows.Forms.TextBox TopicName {
			get { return withEventsField_TopicName; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_TopicName = value; }
		}
		internal virtual System.Windows.Forms.Label MsgText {
			get { return withEventsField_MsgText; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_MsgText = value; }
		}
		internal virtual System.Windows.Forms.Panel Panel2 {
			get { return withEventsField_Panel2; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Panel2 = value; }
		}
		/// <summary>
		/// Reassigning this property moves the Click subscription: the old control loses
		/// AddTopic_Click before the field changes and the new one gains it after. Assigning null
		/// unhooks the handler, and assigning the same control twice still leaves one subscription.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox AddTopic {
			get { return withEventsField_AddTopic; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_AddTopic != null) {
					withEventsField_AddTopic.Click -= AddTopic_Click;
				}
				withEventsField_AddTopic = value;
				if (withEventsField_AddTopic != null) {
					withEventsField_AddTopic.Click += AddTopic_Click;
				}
			}
		}
		/// <summary>
		/// Same detach-then-attach pattern, binding RemoveTopic_Click to whichever control is
		/// stored.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox RemoveTopic {
			get { return withEventsField_RemoveTopic; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_RemoveTopic != null) {
					withEventsField_RemoveTopic.Click -= RemoveTopic_Click;
				}
				withEventsField_RemoveTopic = value;
				if (withEventsField_RemoveTopic != null) {
					withEventsField_RemoveTopic.Click += RemoveTopic_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label2 {
			get { return withEventsField_Label2; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Label2 = value; }
		}
		/// <summary>
		/// Same pattern for RemoveSubTopic_Click.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox RemoveSubTopic {
			get { return withEventsField_RemoveSubTopic; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_RemoveSubTopic != null) {
					withEventsField_RemoveSubTopic.Click -= RemoveSubTopic_Click;
				}
				withEventsField_RemoveSubTopic = value;
				if (withEventsField_RemoveSubTopic != null) {
					withEventsField_RemoveSubTopic.Click += RemoveSubTopic_Click;
				}
			}
		}
		/// <summary>
		/// Same pattern for AddSubTopic_Click.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox AddSubTopic {
			get { return withEventsField_AddSubTopic; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_AddSubTopic != null) {
					withEventsField_AddSubTopic.Click -= AddSubTopic_Click;
				}
				withEventsField_AddSubTopic = value;
				if (withEventsField_AddSubTopic != null) {
					withEventsField_AddSubTopic.Click += AddSubTopic_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label1 {
			get { return withEventsField_Label1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Label1 = value; }
		}
		/// <summary>
		/// Same pattern for MoveDown_Click.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox MoveDown {
			get { return withEventsField_MoveDown; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_MoveDown != null) {
					withEventsField_MoveDown.Click -= MoveDown_Click;
				}
				withEventsField_MoveDown = value;
				if (withEventsField_MoveDown != null) {
					withEventsField_MoveDown.Click += MoveDown_Click;
				}
			}
		}
		/// <summary>
		/// Same pattern for MoveUp_Click.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox MoveUp {
			get { return withEventsField_MoveUp; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_MoveUp != null) {
					withEventsField_MoveUp.Click -= MoveUp_Click;
				}
				withEventsField_MoveUp = value;
				if (withEventsField_MoveUp != null) {
					withEventsField_MoveUp.Click += MoveUp_Click;
				}
			}
		}
		/// <summary>
		/// Same pattern for ReplaceName_Click.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox ReplaceName {
			get { return withEventsField_ReplaceName; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_ReplaceName != null) {
					withEventsField_ReplaceName.Click -= ReplaceName_Click;
				}
				withEventsField_ReplaceName = value;
				if (withEventsField_ReplaceName != null) {
					withEventsField_ReplaceName.Click += ReplaceName_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label5 {
			get { return withEventsField_Label5; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Label5 = value; }
		}
		/// <summary>
		/// Same pattern for ExtractToggle_Click.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox ExtractToggle {
			get { return withEventsField_ExtractToggle; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_ExtractToggle != null) {
					withEventsField_ExtractToggle.Click -= ExtractToggle_Click;
				}
				withEventsField_ExtractToggle = value;
				if (withEventsField_ExtractToggle != null) {
					withEventsField_ExtractToggle.Click += ExtractToggle_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label6 {
			get { return withEventsField_Label6; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Label6 = value; }
		}
		/// <summary>
		/// Same pattern for Help_Click.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox Help {
			get { return withEventsField_Help; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_Help != null) {
					withEventsField_Help.Click -= Help_Click;
				}
				withEventsField_Help = value;
				if (withEventsField_Help != null) {
					withEventsField_Help.Click += Help_Click;
				}
			}
		}
		/// <summary>
		/// Same pattern for SaveChanges_Click, which frmMain_FormClosing also calls directly.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox SaveChanges {
			get { return withEventsField_SaveChanges; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_SaveChanges != null) {
					withEventsField_SaveChanges.Click -= SaveChanges_Click;
				}
				withEventsField_SaveChanges = value;
				if (withEventsField_SaveChanges != null) {
					withEventsField_SaveChanges.Click += SaveChanges_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label3 {
			get { return withEventsField_Label3; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Label3 = value; }
		}
		internal virtual System.Windows.Forms.GroupBox GroupBox1 {
			get { return withEventsField_GroupBox1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_GroupBox1 = value; }
		}
		internal virtual System.Windows.Forms.GroupBox GroupBox2 {
			get { return withEventsField_GroupBox2; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_GroupBox2 = value; }
		}
		/// <summary>
		/// The list box wires SelectedIndexChanged instead of Click, with the same
		/// detach-then-attach order.
		/// </summary>
		internal virtual System.Windows.Forms.ListBox ListBox1 {
			get { return withEventsField_ListBox1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_ListBox1 != null) {
					withEventsField_ListBox1.SelectedIndexChanged -= ListBox1_SelectedIndexChanged;
				}
				withEventsField_ListBox1 = value;
				if (withEventsField_ListBox1 != null) {
					withEventsField_ListBox1.SelectedIndexChanged += ListBox1_SelectedIndexChanged;
				}
			}
		}
		/// <summary>
		/// Same pattern for EraseTOCMarkers_Click.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox EraseTOCMarkers {
			get { return withEventsField_EraseTOCMarkers; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_EraseTOCMarkers != null) {
					withEventsField_EraseTOCMarkers.Click -= EraseTOCMarkers_Click;
				}
				withEventsField_EraseTOCMarkers = value;
				if (withEventsField_EraseTOCMarkers != null) {
					withEventsField_EraseTOCMarkers.Click += EraseTOCMarkers_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label4 {
			get { return withEventsField_Label4; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Label4 = value; }
		}
		internal virtual System.Windows.Forms.Label Label7 {
			get { return withEventsField_Label7; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Label7 = value; }
		}
		/// <summary>
		/// Same pattern for PictureBox1_Click, whose handler closes the form.
		/// </summary>
		internal virtual System.Windows.Forms.PictureBox PictureBox1 {
			get { return withEventsField_PictureBox1; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				if (withEventsField_PictureBox1 != null) {
					withEventsField_PictureBox1.Click -= PictureBox1_Click;
				}
				withEventsField_PictureBox1 = value;
				if (withEventsField_PictureBox1 != null) {
					withEventsField_PictureBox1.Click += PictureBox1_Click;
				}
			}
		}
		internal virtual System.Windows.Forms.Label Label8 {
			get { return withEventsField_Label8; }

			[MethodImpl(MethodImplOptions.Synchronized)]
			set { withEventsField_Label8 = value; }
		}
		private void frmMain_FormClosing(object sender, System.Windows.Forms.FormClosingEventArgs e)
		{
			// With unsaved edits a Yes answer saves them before closing; a save that fails leaves
			// xtMade set and keeps the form open. A No answer closes without saving.
			if (xtMade) {
				// The question is asked only when xtMade is set, which the edit handlers set and a
				// completed save clears.
				DialogResult response = System.Windows.Forms.MessageBox.Show("Do you wish to save your changes?", "Table of Contents", System.Windows.Forms.MessageBoxButtons.YesNo, System.Windows.Forms.MessageBoxIcon.Question);
				if (response == DialogResult.Yes) {
					SaveChanges_Click(sender, e);
					// SaveChanges_Click catches its own errors, so a failed save shows up here
					// only as xtMade still being true.
					e.Cancel = xtMade;
				}
			}
		}
		public frmTags()
		{
			// InitializeComponent assigns the controls through their properties, which hooks their
			// Click and SelectedIndexChanged handlers; only the form-level events are wired here.
			InitializeComponent();
			Disposed += frmTags_Disposed;
			FormClosing += new System.Windows.Forms.FormClosingEventHandler(frmMain_FormClosing);
			// The handler named frmMain_Shown is bound to Load, so the list is filled before the
			// form first appears.
			Load += new System.EventHandler(frmMain_Shown);
		}

		/// <summary>
		/// Slide cursor reused by each of the three load loops.
		/// </summary>
		private PowerPoint.Slide cursl;
		/// <summary>
		/// Scratch string shared by several handlers; each reads a fresh row into it before use, so
		/// no value carries over between clicks.
		/// </summary>
		private string tpc;
		private int sectionIndex;
		/// <summary>
		/// Unsaved-edit flag read by frmMain_FormClosing; edit handlers set it and
		/// SaveChanges_Click clears it only after the presentation has been saved.
		/// </summary>
		private bool xtMade;
		/// <summary>
		/// Both are set in frmMain_Shown from the running PowerPoint; SaveChanges_Click and
		/// frmTags_Disposed rely on them, so both stay null if attaching failed.
		/// </summary>
		private PowerPoint.Application pptApp;
		private PowerPoint.Presentation pptPres;

		private void frmMain_Shown(object sender, System.EventArgs e)
		{
			// This runs outside the try, so an error from the Word side is not caught by this
			// handler and is not shown in MsgText.
			WordAddIn.Core.WordMacros.WordApplication.ActiveDocument.ActiveWindow.WindowState = WdWindowState.wdWindowStateMinimize;

			try {
				// PowerPoint must run with an active presentation that has slides; a failure here
				// shows in MsgText.
				pptApp = (PowerPoint.Application)Marshal.GetActiveObject("PowerPoint.Application");
				pptPres = pptApp.ActivePresentation;

				string msgTag;
				// Tag values on the first slide choose the branch below; the comparisons against
				// "" treat an empty value as no tag.
				msgTag = pptPres.Slides[1].Tags["21_Topic_Filters_Mixed"];

				bool hasForcedFilters = false;
				// SaveChanges_Click writes this tag to slide 1 whenever it stored at least one
				// marker, so a deck saved from this form reopens in the tag branch.
				if (pptPres.Slides[1].Tags["20_Topic_Filters_Text"] != "") {
					hasForcedFilters = true;
				}

				string topicFilterTag;
				string negativeFilterTag;
				string extractTag;
				bool hasTitle = false;

				int nowSection = 0;

				Cursor.Current = Cursors.WaitCursor;
				// A leftover wait text is cleared; any other text in the label stays.
				if (MsgText.Text == "Please wait...") {
					MsgText.Text = "";
				}
				MsgText.ForeColor = Color.Blue;

				// Tag branch: rows are rebuilt from the tags each slide carries. For every slide
				// it emits an optional Topic row from tag 7, an optional S row from tag 10, then
				// title rows, which is the order SaveChanges_Click reads back, so saving an
				// unchanged list writes the same values, trimmed, onto the same slides.
				if (msgTag == "Refresh" | hasForcedFilters) {
					int slideCount = pptPres.Slides.Count;
					for (int i = 1; i <= slideCount; i++) {
						topicFilterTag = null;
						negativeFilterTag = null;
						extractTag = null;
						cursl = pptPres.Slides[i];
						topicFilterTag = cursl.Tags["7_Topic_Filters_Text_Escaped"];
						negativeFilterTag = cursl.Tags["10_Topic_Filters_Text_Escaped_Negative"];
						extractTag = cursl.Tags["17_Extract_Topic"];
						if (topicFilterTag != "") {
							ListBox1.Items.Add("Topic:   " + "\t" + topicFilterTag);
						}
						if (negativeFilterTag != "") {
							ListBox1.Items.Add("\t" + "S:   " + "\t" + negativeFilterTag);
						}

						// Each title-type placeholder with a text frame gives one row, "T:
						// \t#<SlideNumber>----<title>", or "#<n>-" when it is empty; slide 4
						// titled Intro gives "T:   \t#4----Intro", and a slide with two title
						// placeholders gets two rows.
						foreach (PowerPoint.Shape cursh in cursl.Shapes) {
							if (cursh.Type == Microsoft.Office.Core.MsoShapeType.msoPlaceholder) {
								PowerPoint.PpPlaceholderType placeholderType = cursh.PlaceholderFormat.Type;
								if (placeholderType == PowerPoint.PpPlaceholderType.ppPlaceholderTitle || placeholderType == PowerPoint.PpPlaceholderType.ppPlaceholderCenterTitle || placeholderType == PowerPoint.PpPlaceholderType.ppPlaceholderVerticalTitle) {
									if (cursh.HasTextFrame == Microsoft.Office.Core.MsoTriState.msoTrue) {
										if (cursh.TextFrame.HasText == Microsoft.Office.Core.MsoTriState.msoTrue) {
											ListBox1.Items.Add("T:   " + "\t" + "#" + cursl.SlideNumber + "----" + cursh.TextFrame.TextRange.Text);
										} else {
											ListBox1.Items.Add("T:   " + "\t" + "#" + cursl.SlideNumber + "-");
										}
										hasTitle = true;
									}
								}
							}
						}

						// A slide with no usable title still gets a bare row, so every slide has
						// at least one title row for markers to attach to.
						if (!hasTitle) {
							ListBox1.Items.Add("T:   " + "\t" + "#" + cursl.SlideNumber + "-");
						}

						// An extract mark goes on the last row added for this slide, its title row.
						if (extractTag != "") {
							tpc = Convert.ToString(ListBox1.Items[ListBox1.Items.Count - 1]);
							// Example: "T:   \t#4----Intro" becomes "Extract:   \tT:
							// \t#4----Intro"; SaveChanges_Click and ExtractToggle_Click strip this
							// prefix back off.
							ListBox1.Items[ListBox1.Items.Count - 1] = "Extract:   " + "\t" + tpc;
						}
						// hasTitle is declared outside the loop, so it has to be reset for the
						// next slide.
						hasTitle = false;
					}
				} else if (pptPres.SectionProperties.Count > 0) {
					int slideCount = pptPres.Slides.Count;
					for (int i = 1; i <= slideCount; i++) {
						cursl = pptPres.Slides[i];
						// nowSection starts at 0 and slide section indexes start at 1, so the
						// first slide always opens a Topic row; sections 1, 1, 2 give Topic rows
						// before slides 1 and 3, named after their sections.
						if (cursl.sectionIndex != nowSection) {
							nowSection = cursl.sectionIndex;
							ListBox1.Items.Add("Topic:   " + "\t" + pptPres.SectionProperties.Name(nowSection));
						}
						// The header-only row holds no "T:   \t#" text, so SaveChanges_Click skips
						// it and a Topic row above it still attaches to this slide's title row.
						switch (cursl.Layout) {
							case PowerPoint.PpSlideLayout.ppLayoutTitle:
							case PowerPoint.PpSlideLayout.ppLayoutTitleOnly:
							case PowerPoint.PpSlideLayout.ppLayoutVerticalTitleAndText:
							case PowerPoint.PpSlideLayout.ppLayoutVerticalTitleAndTextOverChart: {
									ListBox1.Items.Add("\t" + "#" + " " + "<Section Header Only>");
									break;
								}
						}
						foreach (PowerPoint.Shape cursh in cursl.Shapes) {
							if (cursh.Type == Microsoft.Office.Core.MsoShapeType.msoPlaceholder) {
								PowerPoint.PpPlaceholderType placeholderType = cursh.PlaceholderFormat.Type;
								if (placeholderType == PowerPoint.PpPlaceholderType.ppPlaceholderTitle || placeholderType == PowerPoint.PpPlaceholderType.ppPlaceholderCenterTitle || placeholderType == PowerPoint.PpPlaceholderType.ppPlaceholderVerticalTitle) {
									if (cursh.HasTextFrame == Microsoft.Office.Core.MsoTriState.msoTrue) {
										if (cursh.TextFrame.HasText == Microsoft.Office.Core.MsoTriState.msoTrue) {
											ListBox1.Items.Add("T:   " + "\t" + "#" + cursl.SlideNumber + "----" + cursh.TextFrame.TextRange.Text);
										} else {
											ListBox1.Items.Add("T:   " + "\t" + "#" + cursl.SlideNumber + "-");
										}
										hasTitle = true;
									}
								}
							}
						}
						if (!hasTitle) {
							ListBox1.Items.Add("T:   " + "\t" + "#" + cursl.SlideNumber + "-");
						}
						hasTitle = false;
					}
				} else {
					//no section properties found, we'll use slide layouts to identify sections if they're there
					int slideCount = pptPres.Slides.Count;
					// Layout branch: no Topic, S or Extract rows are made, so saving this list
					// unchanged writes no markers until the user adds some.
					for (int i = 1; i <= slideCount; i++) {
						cursl = pptPres.Slides[i];
						switch (cursl.Layout) {
							case PowerPoint.PpSlideLayout.ppLayoutTitle:
							case PowerPoint.PpSlideLayout.ppLayoutTitleOnly:
							case PowerPoint.PpSlideLayout.ppLayoutVerticalTitleAndText:
							case PowerPoint.PpSlideLayout.ppLayoutVerticalTitleAndTextOverChart: {
									// An empty spacer row goes before each header-only row; it
									// matches none of the prefixes, so saving ignores it.
									ListBox1.Items.Add("");
									ListBox1.Items.Add("\t" + "#" + " " + "<Section Header Only>");
									break;
								}
						}
						foreach (PowerPoint.Shape cursh in cursl.Shapes) {
							if (cursh.Type == Microsoft.Office.Core.MsoShapeType.msoPlaceholder) {
								PowerPoint.PpPlaceholderType placeholderType = cursh.PlaceholderFormat.Type;
								if (placeholderType == PowerPoint.PpPlaceholderType.ppPlaceholderTitle || placeholderType == PowerPoint.PpPlaceholderType.ppPlaceholderCenterTitle || placeholderType == PowerPoint.PpPlaceholderType.ppPlaceholderVerticalTitle) {
									if (cursh.HasTextFrame == Microsoft.Office.Core.MsoTriState.msoTrue) {
										if (cursh.TextFrame.HasText == Microsoft.Office.Core.MsoTriState.msoTrue) {
											ListBox1.Items.Add("T:   " + "\t" + "#" + cursl.SlideNumber + "----" + cursh.TextFrame.TextRange.Text);
										} else {
											ListBox1.Items.Add("T:   " + "\t" + "#" + cursl.SlideNumber + "-");
										}
										hasTitle = true;
									}
								}
							}
						}
						if (!hasTitle) {
							ListBox1.Items.Add("T:   " + "\t" + "#" + cursl.SlideNumber + "-");
						}
						hasTitle = false;
					}
				}

				// Brings PowerPoint's window forward and selects the first slide once the list is
				// built.
				pptApp.ActiveWindow.Activate();

				pptPres.Slides[1].Select();

				Cursor.Current = Cursors.Default;
				// DoEvents lets the list and the restored cursor repaint before the form is shown.
				System.Windows.Forms.Application.DoEvents();

			} catch (System.Exception ex) {
				// The error is recorded in and then cleared from the VB Err object; the message
				// shows in red in MsgText, and rows added before the failure stay in the list.
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				MsgText.Text = ex.Message;
				MsgText.ForeColor = Color.Red;
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void frmTags_Disposed(object sender, System.EventArgs e)
		{
			// This runs at dispose and brings back the window states changed in frmMain_Shown.
			// PowerPoint has a window only when frmMain_Shown found an active presentation.
			if (pptPres != null) {
				pptApp.ActiveWindow.WindowState = PowerPoint.PpWindowState.ppWindowMinimized;
			}
			// The Word document window is maximized without condition, undoing the minimize done
			// on Load.
			WordAddIn.Core.WordMacros.WordApplication.ActiveDocument.ActiveWindow.WindowState = WdWindowState.wdWindowStateMaximize;
		}

		private void AddTopic_Click(object sender, System.EventArgs e)
		{
			try {
				MsgText.Text = "";
				MsgText.ForeColor = Color.Blue;
				// With no selection the index is -1, so Insert throws and the catch reports the
				// error in MsgText.
				int index = ListBox1.SelectedIndex;
				if (string.IsNullOrEmpty(TopicName.Text)) {
					// Both rows go in at the same index, so the second lands above the first: with
					// index 3 the Topic row ends at 3, the header at 4 and the row that was
					// selected at 5, and selecting index 3 selects the new Topic row.
					ListBox1.Items.Insert(index, "\t" + "#" + " " + "<Section Header Only>");
					ListBox1.Items.Insert(index, "Topic:   " + "\t" + "");
					ListBox1.SetSelected(index, true);
					MsgText.Text = "Blank topic added - use Replace Name to put a topic name here.";
					// The blank-name path returns before xtMade is set.
					return;
				}

				ListBox1.Items.Insert(index, "\t" + "#" + " " + "<Section Header Only>");
				ListBox1.Items.Insert(index, "Topic:   " + "\t" + TopicName.Text);
				ListBox1.SetSelected(index, true);
				MsgText.Text = "Topic added.";
				xtMade = true;

			} catch (System.Exception ex) {
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				MsgText.Text = ex.Message;
				MsgText.ForeColor = Color.Red;
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void RemoveTopic_Click(object sender, System.EventArgs e)
		{
			try {
				// With no selection, reading Items[-1] throws and the catch shows the error.
				int index = ListBox1.SelectedIndex;
				MsgText.Text = "";
				MsgText.ForeColor = Color.Blue;
				tpc = Convert.ToString(ListBox1.Items[index]);
				// Only the Topic row is removed; the header-only row that AddTopic_Click put
				// beneath it stays in the list.
				if (tpc.Contains("Topic:   ")) {
					ListBox1.Items.RemoveAt(index);
					TopicName.Text = null;
				} else {
					Interaction.Beep();
					MsgText.Text = "This is not a topic - do not try to remove it.";
					MsgText.ForeColor = Color.Red;
				}
				// xtMade is set on both paths, including the refusal.
				xtMade = true;
			} catch (System.Exception ex) {
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				MsgText.Text = ex.Message;
				MsgText.ForeColor = Color.Red;
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void AddSubTopic_Click(object sender, System.EventArgs e)
		{
			try {
				MsgText.Text = "";
				MsgText.ForeColor = Color.Blue;
				int index = ListBox1.SelectedIndex;
				// A blank name inserts only a header-only row and returns without setting xtMade;
				// the message text is the same one AddTopic_Click uses.
				if (string.IsNullOrEmpty(TopicName.Text)) {
					ListBox1.Items.Insert(index, "\t" + "#" + " " + "<Section Header Only>");
					ListBox1.SetSelected(index, true);
					MsgText.Text = "Blank topic added - use Replace Name to put a topic name here.";
					return;
				}

				// The new S row has no leading tab, unlike the rows built on Load;
				// SaveChanges_Click trims before stripping the prefix, so both forms are stored
				// alike. Unlike AddTopic_Click, the new row is not selected afterwards.
				ListBox1.Items.Insert(index, "S:   " + "\t" + TopicName.Text);
				TopicName.Text = null;
				xtMade = true;
			} catch (System.Exception ex) {
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				MsgText.Text = ex.Message;
				MsgText.ForeColor = Color.Red;
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void RemoveSubTopic_Click(object sender, System.EventArgs e)
		{
			try {
				int index = ListBox1.SelectedIndex;
				MsgText.Text = "";
				MsgText.ForeColor = Color.Blue;
				// Works like RemoveTopic_Click for rows carrying the S prefix, with the same
				// behaviour when nothing is selected and the same xtMade setting on both paths.
				tpc = Convert.ToString(ListBox1.Items[index]);
				if (tpc.Contains("S:   ")) {
					ListBox1.Items.RemoveAt(index);
					TopicName.Text = null;
				} else {
					Interaction.Beep();
					MsgText.Text = "This is not a sub-topic - do not try to remove it.";
					MsgText.ForeColor = Color.Red;
				}
				xtMade = true;
			} catch (System.Exception ex) {
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				MsgText.Text = ex.Message;
				MsgText.ForeColor = Color.Red;
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void MoveUp_Click(object sender, System.EventArgs e)
		{
			try {
				int index = ListBox1.SelectedIndex;
				// index < 1 refuses both no selection (-1) and the first row, which has nothing
				// above it.
				if (index < 1) {
					Interaction.Beep();
					MsgText.Text = "Cannot move that up one more!";
					MsgText.ForeColor = Color.Red;
					return;
				}
				MsgText.Text = null;
				MsgText.ForeColor = Color.Blue;
				// A move requires text in TopicName, although the move itself does not use that
				// text.
				if (string.IsNullOrEmpty(TopicName.Text)) {
					MsgText.Text = "If you want to move an item, the 'Topic Name' cannot be blank.";
					MsgText.ForeColor = Color.Red;
					return;
				}

				if (index == 0) {
					return;
				}
				// Swaps the selected row with the one above: rows A, B, C with C selected become
				// A, C, B, and the selection follows C to index 1. Only this one row moves; rows
				// under it stay where they are.
				int moveUp = index - 1;
				string cmoveUp = Convert.ToString(ListBox1.Items[moveUp]);
				ListBox1.Items[moveUp] = ListBox1.Items[index];
				ListBox1.Items[index] = cmoveUp;
				ListBox1.SetSelected(moveUp, true);
				xtMade = true;

			} catch (System.Exception ex) {
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				MsgText.Text = ex.Message;
				MsgText.ForeColor = Color.Red;
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void MoveDown_Click(object sender, System.EventArgs e)
		{
			try {
				MsgText.Text = null;
				MsgText.ForeColor = Color.Blue;
				int index = ListBox1.SelectedIndex;
				// A missing selection is turned away here; the first row can move down.
				if (index < 0) {
					Interaction.Beep();
					MsgText.Text = "Cannot move that up one more!";
					MsgText.ForeColor = Color.Red;
					return;
				}
				// The same TopicName rule as MoveUp_Click applies here.
				if (string.IsNullOrEmpty(TopicName.Text)) {
					MsgText.Text = "If you want to move an item, the 'Topic Name' cannot be blank.";
					MsgText.ForeColor = Color.Red;
					return;
				}

				// The last row has nothing below it and is left as is, with no message.
				if (index == ListBox1.Items.Count - 1) {
					return;
				}
				// Swap example: A, B, C with A selected become B, A, C, and the selection moves to
				// index 1.
				int moveDown = index + 1;
				string cmoveDown = Convert.ToString(ListBox1.Items[moveDown]);
				ListBox1.Items[moveDown] = ListBox1.Items[index];
				ListBox1.Items[index] = cmoveDown;
				ListBox1.SetSelected(moveDown, true);
				xtMade = true;

			} catch (System.Exception ex) {
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				MsgText.Text = ex.Message;
				MsgText.ForeColor = Color.Red;
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void ReplaceName_Click(object sender, System.EventArgs e)
		{
			try {
				int index = ListBox1.SelectedIndex;
				MsgText.Text = "";
				MsgText.ForeColor = Color.Blue;
				if (index < 0) {
					Interaction.Beep();
					MsgText.Text = "Nothing is selected - cannot change a name.";
					MsgText.ForeColor = Color.Red;
					ListBox1.SelectedItems.Clear();
					return;
				}

				tpc = Convert.ToString(ListBox1.Items[index]);
				// The Topic test runs first. A row matching neither prefix, such as a title row,
				// is left unchanged while xtMade is still set.
				if (tpc.Contains("Topic:   ")) {
					// The new text may be empty; such a Topic row gives an empty name, which
					// SaveChanges_Click skips.
					ListBox1.Items[index] = "Topic:   " + "\t" + TopicName.Text;
					TopicName.Text = null;
				} else if (tpc.Contains("S:   ")) {
					// Rewritten S rows lose the leading tab that Load gave them; saving trims it
					// either way.
					ListBox1.Items[index] = "S:   " + "\t" + TopicName.Text;
					TopicName.Text = null;
				}

				// The selection is cleared after every rename, so the next edit needs a new
				// selection.
				ListBox1.SelectedItems.Clear();
				xtMade = true;

			} catch (System.Exception ex) {
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				MsgText.Text = ex.Message;
				MsgText.ForeColor = Color.Red;
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void ExtractToggle_Click(object sender, System.EventArgs e)
		{
			try {
				int index = ListBox1.SelectedIndex;
				// No selection is refused.
				if (index < 0) {
					Interaction.Beep();
					MsgText.Text = "Nothing is selected - Ignoring command.";
					MsgText.ForeColor = Color.Red;
					ListBox1.SelectedItems.Clear();
					return;
				}

				MsgText.Text = "";
				MsgText.ForeColor = Color.Blue;
				tpc = Convert.ToString(ListBox1.Items[index]);
				// TopicName is cleared even when the row does not change.
				TopicName.Text = null;
				// Marked rows lose the prefix and unmarked title rows gain it; Topic, S, header
				// and spacer rows match neither test and stay as they are.
				if (tpc.Contains("Extract:   ")) {
					tpc = Strings.LTrim(tpc);
					// Replace with start 1 and count -1 removes every occurrence of the prefix and
					// its tab, comparing case-sensitively.
					tpc = Strings.Replace(tpc, "Extract:   " + "\t", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary);
					ListBox1.Items[index] = tpc;
				} else if (tpc.Contains("T:   " + "\t" + "#")) {
					ListBox1.Items[index] = "Extract:   " + "\t" + tpc;
				}

				xtMade = true;

			} catch (System.Exception ex) {
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				MsgText.Text = ex.Message;
				MsgText.ForeColor = Color.Red;
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void Help_Click(object sender, System.EventArgs e)
		{
			// A new help window is created and shown on each click; this form keeps no reference
			// to it.
			var frmHelp = new frmHelp();
			frmHelp.Text = "Help";
			frmHelp.RichTextBox1.Text = "Use the upper left box to add topics and sub-topics based on the entries in the list box. Select an item in the list box that you want the new item inserted ahead of uch a name as a topic name and press the 'Add' button - do not forget the 'space' that the button will use when inserting the new entry. After inserted, you can change the name by entering a new topic name in the text box at the bottom, then press the button with the pen." + "\n" + "\n" + "You can also delete a topic (slide carrying that topic as a ToC marker) by selecting the topic then pressing the 'Remove' button." + "\n" + "\n" + "If you want to use a 'section' rather than a topic, you can choose 'Section: from the drop-down box. You can then filter by section only, or filter by a topic and/or sections." + "\n" + "\n" + "You can also move a topic up/down in the list You will note that the 'Move Up' and 'Move Down' buttons moves a topic and all of the subsequent records until the next topic up the same distance." + "\n" + "\n" + "You can also nest subtopic information by selecting a slide that carries a topic (which you can see in the lower list box), then pressing the 'Sub' button to nest the sub topic information." + "\n" + "\n" + "You can also extract save configuration for Topic Extracts. Once you have the ToC list properly configured, you can then also configure the ToC List that will be used when creat Topic Extracts, including any positional ordering that you wish by pressing the 'Toggle Extraction Link' button. Improperly configuring an item also removes it from Topic Extraction - if this happens, highlight the Topic Extraction slide and use the list above to properly place it relative to other slides. Return to this form then extract toggle that item again, then save.. (You can also use 'Clear/Erase Markers' to clear all ToC/Extraction markers.)";
			frmHelp.Show();
		}

		private void SaveChanges_Click(object sender, System.EventArgs e)
		{
			int n = 0;
			int slideIndex = 0;
			string msgt;
			// xt, xtp and xex hold the Topic name, sub-topic name and extract mark seen since the
			// last title row; each is written to the next title row below and then reset, so a
			// marker attaches to the first slide row that follows it.
			string xt = null;
			string xtp = null;
			bool xex = false;
			bool forcedTags = false;

			try {
				bool resetAllAndSetTags = true;
				// TagReset runs before any row is read, with true passed by reference; the tags
				// added below come after whatever it changes.
				TagReset(ref resetAllAndSetTags);

				for (n = 0; n <= ListBox1.Items.Count - 1; n++) {
					msgt = Convert.ToString(ListBox1.Items[n]);
					// Topic and S rows only set pending values; if two Topic rows come before a
					// title row, the later one replaces the earlier and only it is stored.
					if (msgt.Contains("Topic:   ")) {
						msgt = Strings.Trim(msgt);
						msgt = Strings.Replace(msgt, "Topic:   ", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary);
						xt = Strings.Trim(msgt);
					} else if (msgt.Contains("S:   ")) {
						msgt = Strings.Trim(msgt);
						msgt = Strings.Replace(msgt, "S:   ", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary);
						xtp = Strings.Trim(msgt);
					}

					// msgt is either the original row or, for Topic and S rows, the stripped name;
					// only title rows, with or without the extract prefix, pass this test.
					if (msgt.Contains("T:   " + "\t" + "#")) {
						if (msgt.Contains("Extract:   ")) {
							msgt = Strings.LTrim(msgt);
							msgt = Strings.Replace(msgt, "Extract:   " + "\t", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary);
							xex = true;
						}
						msgt = Strings.Trim(msgt);
						msgt = Strings.Replace(msgt, "T:   " + "\t" + "#", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary);
						// Worked example: "Extract:   \tT:   \t#12----Intro" loses the extract
						// prefix (xex = true), then "T:   \t#", leaving "12----Intro"; the first
						// '-' is at 2, so the number is "12", which gives Slides[12] when the
						// first slide number is 1.
						slideIndex = msgt.IndexOf("-");
						msgt = Strings.Left(msgt, slideIndex);
						// The number is the SlideNumber written at load time; the deck's first
						// slide number turns it into the index into Slides, so it only lands on the
						// right slide while the slide order has not changed since the list was built.
						slideIndex = Microsoft.VisualBasic.CompilerServices.Conversions.ToInteger(msgt) - pptPres.PageSetup.FirstSlideNumber + 1;

						if (!string.IsNullOrEmpty(xt)) {
							// The pending topic goes into tag 7 on that slide; forcedTags records
							// that at least one tag was written.
							pptPres.Slides[slideIndex].Tags.Add("7_Topic_Filters_Text_Escaped", xt);
							forcedTags = true;
							xt = null;
						}
						if (!string.IsNullOrEmpty(xtp)) {
							pptPres.Slides[slideIndex].Tags.Add("10_Topic_Filters_Text_Escaped_Negative", xtp);
							forcedTags = true;
							xtp = null;
						}
						if (xex) {
							// The extract mark is stored as the text "True" in tag 17, which Load
							// then treats as non-empty.
							pptPres.Slides[slideIndex].Tags.Add("17_Extract_Topic", "True");
							forcedTags = true;
							xex = false;
						}
					}
				}
				// Slide 1 carries the marker that makes frmMain_Shown rebuild the list from tags
				// next time; with no tags written it is deleted, so the section or layout branch
				// is used instead unless the Refresh value is present.
				if (forcedTags) {
					pptPres.Slides[1].Tags.Add("20_Topic_Filters_Text", "Test_Info");
				} else {
					pptPres.Slides[1].Tags.Delete("20_Topic_Filters_Text");
				}

				pptPres.Save();
				Interaction.Beep();
				MsgText.Text = "Saved.";
				// xtMade is cleared only after Save returns.
				xtMade = false;

			} catch (System.Exception ex) {
				Microsoft.VisualBasic.CompilerServices.ProjectData.SetProjectError(ex);
				// Errors go to a message box titled with ThisAddIn.LGPVersion rather than to
				// MsgText; tags added before the failure remain in the open presentation.
				Interaction.MsgBox("ToC trouble found:" + ex.Message, Microsoft.VisualBasic.MsgBoxStyle.Exclamation, ThisAddIn.LGPVersion);
				Information.Err().Clear();
				Microsoft.VisualBasic.CompilerServices.ProjectData.ClearProjectError();
			}
		}

		private void EraseTOCMarkers_Click(object sender, System.EventArgs e)
		{
			string msgt = null;

			// The loop walks from the end, so RemoveAt does not shift rows not yet visited.
			for (int n = ListBox1.Items.Count - 1; n >= 0; n += -1) {
				msgt = Convert.ToString(ListBox1.Items[n]);
				// Topic and S rows are removed, title rows lose their extract prefix, and
				// header-only and spacer rows stay, so a later save adds no tags and deletes the
				// slide-1 marker.
				if (msgt.Contains("Topic:   ") | msgt.Contains("S:   ")) {
					ListBox1.Items.RemoveAt(n);
				}
				if (msgt.Contains("Extract:   ")) {
					msgt = Strings.LTrim(msgt);
					msgt = Strings.Replace(msgt, "Extract:   " + "\t", "", 1, -1, Microsoft.VisualBasic.CompareMethod.Binary);
					ListBox1.Items[n] = msgt;
				}
			}

			Interaction.Beep();
			MsgText.Text = "ToC Cleared - Note: Clears List Box only until clicking 'Save Changes'.";
			// Only the list changes here; xtMade makes closing offer to save it.
			xtMade = true;
		}

		private void PictureBox1_Click(object sender, System.EventArgs e)
		{
			// Closing goes through frmMain_FormClosing, so unsaved edits still prompt.
			this.Close();
		}
	}

}
