/*
 * A modal-style dialog with two radio groups. The left group picks the route that Start runs:
 * NewPPT, EditPPT or WordBuilder. The right group holds Radio_Standard and Radio_Widescreen, and
 * it is enabled only while the Word route is chosen. On Load the form resets its defaults,
 * captures the active Word document from the add-in's Word application and focuses Start. Controls
 * are exposed through properties whose setters attach this form's event handlers, so
 * InitializeComponent wires every event except Load. Start checks the selection, hides the dialog,
 * runs the chosen routine and closes.
 */
namespace brariVel
{
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;
    using System.Windows.Forms.VisualStyles;
    using forms = System.Windows.Forms;
    using Microsoft.Office.Interop.PowerPoint;
    using Microsoft.Office.Core;
    using Microsoft.Office.Interop.Word;
    using System.Drawing.Text;

    [DesignerGenerated()]
    public partial class frmScriptPPT : forms.Form
    {

        /// <summary>
        /// Runs InitializeComponent first, because its property assignments attach the control
        /// handlers; Load is then hooked here by hand.
        /// </summary>
        public frmScriptPPT() : base()
        {
            this.InitializeComponent();
            this.Load += this.frmScriptPPT_Load;
            this.WordAppA = true;
            this.DontSaveWord = false;
            this.saveScripterInit = false;
            // SpecialFolder.Personal resolves to the user's Documents folder.
            this.myDocumentsPath = System.Environment.GetFolderPath(System.Environment.SpecialFolder.Personal);
            // The trailing backslash lets a bare file name be appended directly.
            this.desktopPath = Environment.GetFolderPath(Environment.SpecialFolder.DesktopDirectory) + "\\";
        }

        /// <summary>
        /// Releases the designer container when disposing is true. The finally block makes sure
        /// base.Dispose still runs even if components.Dispose throws.
        /// </summary>
        [DebuggerNonUserCode()]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && components != null)
                {
                    components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        /// <summary>
        /// Places the source group in the auto-width first column of a two-column table, and the
        /// size group in the second column, which takes the remaining 100 percent. The picture box
        /// and message label are anchored to the bottom left. Layout is suspended for the whole
        /// setup and resumed at the end, so the controls are laid out once rather than after every
        /// property change.
        /// </summary>
        [DebuggerStepThrough()]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmScriptPPT));
            PictureBox1 = new System.Windows.Forms.PictureBox();
            TableLayoutPanel1 = new System.Windows.Forms.TableLayoutPanel();
            Panel2 = new System.Windows.Forms.Panel();
			GroupBox_SlideSize = new System.Windows.Forms.GroupBox();
            Radio_Widescreen = new System.Windows.Forms.RadioButton();
            Radio_Standard = new System.Windows.Forms.RadioButton();
            Panel1 = new System.Windows.Forms.Panel();
			GroupBox_ScriptingTemplate = new System.Windows.Forms.GroupBox();
            Radio_EditExisting = new System.Windows.Forms.RadioButton();
            Radio_NewFromPPT = new System.Windows.Forms.RadioButton();
            Radio_NewFromWord = new System.Windows.Forms.RadioButton();
            MsgText = new System.Windows.Forms.Label();
            Button_Start = new System.Windows.Forms.Button();
            ((System.ComponentModel.ISupportInitialize)PictureBox1).BeginInit();
            TableLayoutPanel1.SuspendLayout();
            Panel2.SuspendLayout();
			GroupBox_SlideSize.SuspendLayout();
            Panel1.SuspendLayout();
			GroupBox_ScriptingTemplate.SuspendLayout();
            SuspendLayout();
            //
            //PictureBox1
            //
            PictureBox1.Anchor = (AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left);
            PictureBox1.Image = App.Resources.Resources2.LoadImage34();
            PictureBox1.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            PictureBox1.Location = new System.Drawing.Point(16, 176);
            PictureBox1.Margin = new System.Windows.Forms.Padding(4);
            PictureBox1.Name = "PictureBox1";
            PictureBox1.Size = new System.Drawing.Size(129, 57);
            PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            PictureBox1.TabIndex = 68;
            PictureBox1.TabStop = false;
            //
            //TableLayoutPanel1
            //
            TableLayoutPanel1.Anchor = (AnchorStyles)(System.Windows.Forms.AnchorStyles.Top | System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            TableLayoutPanel1.AutoSize = true;
            TableLayoutPanel1.ColumnCount = 2;
            TableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle());
            TableLayoutPanel1.ColumnStyles.Add(new System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0f));
            TableLayoutPanel1.Controls.Add(Panel2, 1, 0);
            TableLayoutPanel1.Controls.Add(Panel1, 0, 0);
            TableLayoutPanel1.Location = new System.Drawing.Point(17, 16);
            TableLayoutPanel1.Margin = new System.Windows.Forms.Padding(4);
            TableLayoutPanel1.Name = "TableLayoutPanel1";
            TableLayoutPanel1.RowCount = 1;
            TableLayoutPanel1.RowStyles.Add(new System.Windows.Forms.RowStyle());
            TableLayoutPanel1.Size = new System.Drawing.Size(420, 149);
            TableLayoutPanel1.TabIndex = 69;
            //
            //Panel2
            //
            Panel2.AutoSize = true;
            Panel2.Controls.Add(GroupBox_SlideSize);
            Panel2.Location = new System.Drawing.Point(243, 4);
            Panel2.Margin = new System.Windows.Forms.Padding(4);
            Panel2.Name = "Panel2";
            Panel2.Size = new System.Drawing.Size(173, 141);
            Panel2.TabIndex = 1;
            //
            //GroupBox_SlideSize
            //
            GroupBox_SlideSize.AutoSize = true;
            GroupBox_SlideSize.Controls.Add(Radio_Widescreen);
            GroupBox_SlideSize.Controls.Add(Radio_Standard);
            GroupBox_SlideSize.ForeColor = System.Drawing.SystemColors.ControlText;
            GroupBox_SlideSize.Location = new System.Drawing.Point(4, 4);
            GroupBox_SlideSize.Margin = new System.Windows.Forms.Padding(4);
            GroupBox_SlideSize.Name = "GroupBox_SlideSize";
            GroupBox_SlideSize.Padding = new System.Windows.Forms.Padding(4);
            GroupBox_SlideSize.Size = new System.Drawing.Size(211, 133);
            GroupBox_SlideSize.TabIndex = 19;
            GroupBox_SlideSize.TabStop = false;
            GroupBox_SlideSize.Text = Resources.resFormsPPT.frmScriptPPT_GroupBox_SlideSize;
            //
            //Radio_Widescreen
            //
            Radio_Widescreen.AutoSize = true;
            Radio_Widescreen.ForeColor = System.Drawing.SystemColors.ControlText;
            Radio_Widescreen.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Radio_Widescreen.Location = new System.Drawing.Point(8, 53);
            Radio_Widescreen.Margin = new System.Windows.Forms.Padding(4);
            Radio_Widescreen.Name = "Radio_Widescreen";
            Radio_Widescreen.Size = new System.Drawing.Size(146, 21);
            Radio_Widescreen.TabIndex = 3;
            Radio_Widescreen.Text = Resources.resFormsPPT.frmScriptPPT_Radio_Widescreen;
            Radio_Widescreen.UseVisualStyleBackColor = true;
            //
            //Radio_Standard
            //
            Radio_Standard.AutoSize = true;
            Radio_Standard.Checked = true;
            Radio_Standard.ForeColor = System.Drawing.SystemColors.ControlText;
            Radio_Standard.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Radio_Standard.Location = new System.Drawing.Point(9, 25);
			Radio_Standard.Margin = new System.Windows.Forms.Padding(4);
            Radio_Standard.Name = "Radio_Standard";
            Radio_Standard.Size = new System.Drawing.Size(121, 21);
            Radio_Standard.TabIndex = 0;
            Radio_Standard.TabStop = true;
            Radio_Standard.Text = Resources.resFormsPPT.frmScriptPPT_Radio_Standard;
            Radio_Standard.UseVisualStyleBackColor = true;
            //
            //Panel1
            //
            Panel1.AutoSize = true;
            Panel1.Controls.Add(GroupBox_ScriptingTemplate);
            Panel1.Location = new System.Drawing.Point(4, 4);
            Panel1.Margin = new System.Windows.Forms.Padding(4);
            Panel1.Name = "Panel1";
            Panel1.Size = new System.Drawing.Size(231, 141);
            Panel1.TabIndex = 0;
            //
            //GroupBox_ScriptingTemplate
            //
            GroupBox_ScriptingTemplate.Controls.Add(Radio_EditExisting);
            GroupBox_ScriptingTemplate.Controls.Add(Radio_NewFromPPT);
            GroupBox_ScriptingTemplate.Controls.Add(Radio_NewFromWord);
            GroupBox_ScriptingTemplate.Location = new System.Drawing.Point(4, 4);
            GroupBox_ScriptingTemplate.Margin = new System.Windows.Forms.Padding(4);
            GroupBox_ScriptingTemplate.Name = "GroupBox_ScriptingTemplate";
            GroupBox_ScriptingTemplate.Padding = new System.Windows.Forms.Padding(4);
            GroupBox_ScriptingTemplate.Size = new System.Drawing.Size(223, 133);
            GroupBox_ScriptingTemplate.TabIndex = 17;
            GroupBox_ScriptingTemplate.TabStop = false;
            GroupBox_ScriptingTemplate.Text = Resources.resFormsPPT.frmScriptPPT_GroupBox_ScriptingTemplate;
            //
            //Radio_EditExisting
            //
            Radio_EditExisting.AutoSize = true;
            Radio_EditExisting.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Radio_EditExisting.Location = new System.Drawing.Point(8, 82);
            Radio_EditExisting.Margin = new System.Windows.Forms.Padding(4);
            Radio_EditExisting.Name = "Radio_EditExisting";
            Radio_EditExisting.Size = new System.Drawing.Size(168, 21);
            Radio_EditExisting.TabIndex = 2;
            Radio_EditExisting.TabStop = true;
            Radio_EditExisting.Text = Resources.resFormsPPT.frmScriptPPT_Radio_EditExisting;
            Radio_EditExisting.UseVisualStyleBackColor = true;
            //
            //Radio_NewFromPPT
            //
            Radio_NewFromPPT.AutoSize = true;
            Radio_NewFromPPT.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Radio_NewFromPPT.Location = new System.Drawing.Point(8, 53);
            Radio_NewFromPPT.Margin = new System.Windows.Forms.Padding(4);
            Radio_NewFromPPT.Name = "Radio_NewFromPPT";
            Radio_NewFromPPT.Size = new System.Drawing.Size(179, 21);
            Radio_NewFromPPT.TabIndex = 1;
            Radio_NewFromPPT.TabStop = true;
            Radio_NewFromPPT.Text = Resources.resFormsPPT.frmScriptPPT_Radio_NewFromPPT;
            Radio_NewFromPPT.UseVisualStyleBackColor = true;
            //
            //Radio_NewFromWord
            //
            Radio_NewFromWord.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Radio_NewFromWord.Location = new System.Drawing.Point(8, 25);
            Radio_NewFromWord.Margin = new System.Windows.Forms.Padding(4);
            Radio_NewFromWord.Name = "Radio_NewFromWord";
            Radio_NewFromWord.Size = new System.Drawing.Size(184, 21);
            Radio_NewFromWord.TabIndex = 0;
            Radio_NewFromWord.TabStop = true;
            Radio_NewFromWord.Text = Resources.resFormsPPT.frmScriptPPT_Radio_NewFromWord;
            Radio_NewFromWord.UseVisualStyleBackColor = true;
            //
            //MsgText
            //
            MsgText.Anchor = (AnchorStyles)(System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left | System.Windows.Forms.AnchorStyles.Right);
            MsgText.AutoSize = true;
            MsgText.ForeColor = System.Drawing.Color.Blue;
            MsgText.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            MsgText.Location = new System.Drawing.Point(153, 176);
            MsgText.Margin = new System.Windows.Forms.Padding(4, 0, 4, 0);
            MsgText.Name = "MsgText";
            MsgText.Size = new System.Drawing.Size(32, 17);
            MsgText.TabIndex = 22;
            MsgText.Text = Resources.resFormsPPT.frmScriptPPT_Label2;
            //
            //Button_Start
            //
            Button_Start.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Start.Location = new System.Drawing.Point(337, 204);
            Button_Start.Margin = new System.Windows.Forms.Padding(4);
            Button_Start.Name = "Button_Start";
            Button_Start.Size = new System.Drawing.Size(100, 28);
            Button_Start.TabIndex = 70;
            Button_Start.Text = Resources.resFormsPPT.frmScriptPPT_Start;
            Button_Start.UseVisualStyleBackColor = true;
            //
            //frmScriptPPT
            //
            this.AutoScaleDimensions = new System.Drawing.SizeF(8.0f, 16.0f);
            this.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            AutoSize = true;
            ClientSize = new System.Drawing.Size(453, 247);
            Controls.Add(Button_Start);
            Controls.Add(MsgText);
            Controls.Add(TableLayoutPanel1);
            Controls.Add(PictureBox1);
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            Margin = new System.Windows.Forms.Padding(4);
            Name = "frmScriptPPT";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = Resources.resFormsPPT.frmScriptPPT;
            TopMost = true;
            ((System.ComponentModel.ISupportInitialize)(PictureBox1)).EndInit();
            TableLayoutPanel1.ResumeLayout(false);
            TableLayoutPanel1.PerformLayout();
            Panel2.ResumeLayout(false);
            Panel2.PerformLayout();
			GroupBox_SlideSize.ResumeLayout(false);
            GroupBox_SlideSize.PerformLayout();
            Panel1.ResumeLayout(false);
			GroupBox_ScriptingTemplate.ResumeLayout(false);
            GroupBox_ScriptingTemplate.PerformLayout();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Designer container; Dispose releases it only when it is non-null.
        /// </summary>
        private System.ComponentModel.IContainer components;
        [AccessedThroughProperty("PictureBox1")]
        private System.Windows.Forms.PictureBox _PictureBox1;

        internal virtual System.Windows.Forms.PictureBox PictureBox1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _PictureBox1;
            }

            // Detaches PictureBox1_Click from the old control before storing the new one and
            // attaching to it. Reassigning therefore never leaves the handler on two controls or
            // attached twice. Assigning null only detaches. Synchronized locks on the form
            // instance for the duration of the swap.
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = this.PictureBox1_Click;
                if (_PictureBox1 != null)
                {
                    _PictureBox1.Click -= handler;
                }
                _PictureBox1 = value;
                if (_PictureBox1 != null)
                {
                    _PictureBox1.Click += handler;
                }
            }
        }
        [AccessedThroughProperty("TableLayoutPanel1")]
        private System.Windows.Forms.TableLayoutPanel _TableLayoutPanel1;

        internal virtual System.Windows.Forms.TableLayoutPanel TableLayoutPanel1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _TableLayoutPanel1;
            }

            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _TableLayoutPanel1 = value;
            }
        }
        [AccessedThroughProperty("Panel1")]
        private System.Windows.Forms.Panel _Panel1;

        internal virtual System.Windows.Forms.Panel Panel1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Panel1;
            }

            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _Panel1 = value;
            }
        }
        [AccessedThroughProperty("Panel2")]
        private System.Windows.Forms.Panel _Panel2;

        internal virtual System.Windows.Forms.Panel Panel2
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Panel2;
            }

            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _Panel2 = value;
            }
        }
        [AccessedThroughProperty("GroupBox_ScriptingTemplate")]
        private System.Windows.Forms.GroupBox _GroupBox_ScriptingTemplate;

        internal virtual System.Windows.Forms.GroupBox GroupBox_ScriptingTemplate
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox_ScriptingTemplate;
            }

            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox_ScriptingTemplate = value;
            }
        }
        [AccessedThroughProperty("Radio_EditExisting")]
        private System.Windows.Forms.RadioButton _Radio_EditExisting;

        internal virtual System.Windows.Forms.RadioButton Radio_EditExisting
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Radio_EditExisting;
            }

            // Same swap pattern as PictureBox1, applied to CheckedChanged with
            // Radio_Existing_CheckedChanged.
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = this.Radio_Existing_CheckedChanged;
                if (_Radio_EditExisting != null)
                {
                    _Radio_EditExisting.CheckedChanged -= handler;
                }
                _Radio_EditExisting = value;
                if (_Radio_EditExisting != null)
                {
                    _Radio_EditExisting.CheckedChanged += handler;
                }
            }
        }
        [AccessedThroughProperty("Radio_NewFromPPT")]
        private System.Windows.Forms.RadioButton _Radio_NewFromPPT;

        internal virtual System.Windows.Forms.RadioButton Radio_NewFromPPT
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Radio_NewFromPPT;
            }

            // Same swap pattern, attaching Radio_NewPPT_CheckedChanged.
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = this.Radio_NewPPT_CheckedChanged;
                if (_Radio_NewFromPPT != null)
                {
                    _Radio_NewFromPPT.CheckedChanged -= handler;
                }
                _Radio_NewFromPPT = value;
                if (_Radio_NewFromPPT != null)
                {
                    _Radio_NewFromPPT.CheckedChanged += handler;
                }
            }
        }
        [AccessedThroughProperty("Radio_NewFromWord")]
        private System.Windows.Forms.RadioButton _Radio_NewFromWord;

        internal virtual System.Windows.Forms.RadioButton Radio_NewFromWord
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Radio_NewFromWord;
            }

            // Same swap pattern, attaching Radio_NewWord_CheckedChanged; this is what lets the
            // Checked assignment in Load reach the handler.
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = this.Radio_NewWord_CheckedChanged;
                if (_Radio_NewFromWord != null)
                {
                    _Radio_NewFromWord.CheckedChanged -= handler;
                }
                _Radio_NewFromWord = value;
                if (_Radio_NewFromWord != null)
                {
                    _Radio_NewFromWord.CheckedChanged += handler;
                }
            }
        }
        [AccessedThroughProperty("GroupBox_SlideSize")]
        private System.Windows.Forms.GroupBox _GroupBox_SlideSize;

        internal virtual System.Windows.Forms.GroupBox GroupBox_SlideSize
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox_SlideSize;
            }

            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox_SlideSize = value;
            }
        }
        [AccessedThroughProperty("Radio_Widescreen")]
        private System.Windows.Forms.RadioButton _Radio_Widescreen;

        internal virtual System.Windows.Forms.RadioButton Radio_Widescreen
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Radio_Widescreen;
            }

            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _Radio_Widescreen = value;
            }
        }
        [AccessedThroughProperty("Radio_Standard")]
        private System.Windows.Forms.RadioButton _Radio_Standard;

        internal virtual System.Windows.Forms.RadioButton Radio_Standard
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Radio_Standard;
            }

            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _Radio_Standard = value;
            }
        }
        [AccessedThroughProperty("MsgText")]
        private System.Windows.Forms.Label _MsgText;

        internal virtual System.Windows.Forms.Label MsgText
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _MsgText;
            }

            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _MsgText = value;
            }
        }
        [AccessedThroughProperty("Button_Start")]
        private System.Windows.Forms.Button _Button_Start;

        internal virtual System.Windows.Forms.Button Button_Start
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Start;
            }

            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                // Same swap pattern for the Start button's Click event.
                EventHandler handler = this.Button_Start_Click;
                if (_Button_Start != null)
                {
                    _Button_Start.Click -= handler;
                }
                _Button_Start = value;
                if (_Button_Start != null)
                {
                    _Button_Start.Click += handler;
                }
            }
        }

        /// <summary>
        /// Captured in Load from the add-in's Word application; activated again after WordBuilder
        /// returns.
        /// </summary>
        private Microsoft.Office.Interop.Word.Document WordDoc;
        private Microsoft.Office.Interop.Word.Range WordRange;
        private Microsoft.Office.Interop.PowerPoint.Application PPTApp;
        private Microsoft.Office.Interop.PowerPoint.Presentation PPTPres;
        private bool WordAppA;
        private bool DontSaveWord;
        private bool saveScripterInit;
        private bool PPTAppStarted;
        private string myDocumentsPath;
        private string desktopPath;

        /// <summary>
        /// Forces the defaults each time the form loads, whatever the designer set. The designer
        /// leaves no source button checked, so setting Radio_NewFromWord here raises its
        /// CheckedChanged, which enables both size buttons.
        /// </summary>
        private void frmScriptPPT_Load(object sender, System.EventArgs e)
        {
            MsgText.Text = App.Resources.Resources2.LocalizedText7392();
            Radio_NewFromWord.Checked = true;
            Radio_Standard.Checked = true;
            Radio_Widescreen.Checked = false;
            // The cast to _Application reaches ActiveDocument, and the cast to _Document calls
            // Activate. The interop interfaces are used to avoid the ambiguity between a member
            // and an event of the same name on the coclass.
            WordDoc = ((Microsoft.Office.Interop.Word._Application)WordAddIn.Core.WordMacros.WordApplication).ActiveDocument;
            ((Microsoft.Office.Interop.Word._Document)WordDoc).Activate();

            // Focus does nothing while the form is not yet visible. Select still makes Start the
            // active control, so it is focused when the dialog appears.
            Button_Start.Focus();
            Button_Start.Select();
        }

        private void Button_Start_Click(object sender, System.EventArgs e)
        {
            // Clears any earlier message and resets its colour before the selection is checked
            // again.
            MsgText.Text = "";
            MsgText.ForeColor = System.Drawing.Color.Blue;

            // Because & binds tighter than &&, this reads as (no size checked) and (neither
            // PowerPoint route checked). With the Load defaults Standard is checked, so the first
            // half is false and the check passes. Disabling the size buttons leaves their Checked
            // state unchanged, so choosing a PowerPoint route does not make the first half true.
            if (!Radio_Standard.Checked & !Radio_Widescreen.Checked && !Radio_NewFromPPT.Checked & !Radio_EditExisting.Checked)
            {
                MsgText.Text = App.Resources.Resources2.LocalizedText412();
                MsgText.ForeColor = System.Drawing.Color.Red;
                Interaction.Beep();
                return;
            }

            // Hides the TopMost dialog while the chosen routine runs; the form is closed only
            // after that routine returns.
            Hide();

			// Branch order is NewFromPPT, then EditExisting. Everything else, including a state
			// where NewFromWord is unchecked, takes the Word path.
			if (Radio_NewFromPPT.Checked)
            {
                NewPPT();
            }
			else if (Radio_EditExisting.Checked)
			{
				EditPPT();
			}
			else
            {
                // After WordBuilder, the document captured at Load is brought back to the front.
                WordBuilder();
                ((Microsoft.Office.Interop.Word._Document)WordDoc).Activate();
            }
            // Runs after whichever branch finished. If a branch throws, this call is skipped and
            // the form stays hidden.
            Close();
        }

        /// <summary>
        /// Opens a non-modal help window whose title is two localized strings joined by " - " and
        /// whose body is a third. Each click opens a new window.
        /// </summary>
        private void PictureBox1_Click(object sender, System.EventArgs e)
        {
            new frmHelp(){Text = App.Resources.Resources2.LocalizedString54() + " - " + App.Resources.Resources2.LocalizedString25(), RichTextBox1 = { Text = App.Resources.Resources2.LocalizedText35() }}.Show();
		}

		/// <summary>
		/// CheckedChanged fires both when a button gains and when it loses its check, so the guard
		/// acts only when this button becomes checked. The three source buttons share a group box
		/// and exclude each other, so exactly one of the three handlers acts on each switch.
		/// </summary>
		private void Radio_NewWord_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Radio_NewFromWord.Checked)
            {
                Radio_Standard.Enabled = true;
                Radio_Widescreen.Enabled = true;
            }
        }

        /// <summary>
        /// Turns off both size choices when the new-from-PowerPoint route is picked; their Checked
        /// values are left as they were.
        /// </summary>
        private void Radio_NewPPT_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Radio_NewFromPPT.Checked)
            {
                Radio_Standard.Enabled = false;
                Radio_Widescreen.Enabled = false;
            }
        }

        /// <summary>
        /// Has the same effect for editing an existing presentation: both size buttons are disabled
        /// and keep their Checked values.
        /// </summary>
        private void Radio_Existing_CheckedChanged(object sender, System.EventArgs e)
        {
            if (Radio_EditExisting.Checked)
            {
                Radio_Standard.Enabled = false;
                Radio_Widescreen.Enabled = false;
            }
        }
	}
}
