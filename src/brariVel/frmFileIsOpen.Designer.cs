namespace brariVel
{
    using App.Resources;
    using Microsoft.VisualBasic;
    using Microsoft.VisualBasic.CompilerServices;
    using System;
    using System.ComponentModel;
    using System.Diagnostics;
    using System.Drawing;
    using System.Runtime.CompilerServices;
    using System.Windows.Forms;

    [DesignerGenerated]
    public class frmFileIsOpen : Form
    {
        private IContainer components;
        [AccessedThroughProperty("TableLayoutPanel1")]
        private TableLayoutPanel _TableLayoutPanel1;
        [AccessedThroughProperty("OK_Button")]
        private Button _OK_Button;
        [AccessedThroughProperty("TableLayoutPanel2")]
        private TableLayoutPanel _TableLayoutPanel2;
        [AccessedThroughProperty("ListBox1")]
        private ListBox _ListBox1;
        [AccessedThroughProperty("Panel1")]
        private Panel _Panel1;
        [AccessedThroughProperty("GroupBox1")]
        private GroupBox _GroupBox1;
        [AccessedThroughProperty("RadioButton2")]
        private RadioButton _RadioButton2;
        [AccessedThroughProperty("RadioButton1")]
        private RadioButton _RadioButton1;
        [AccessedThroughProperty("MsgText")]
        private Label _MsgText;
        [AccessedThroughProperty("PictureBox1")]
        private PictureBox _PictureBox1;

        [MethodImpl(MethodImplOptions.NoInlining), DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            try
            {
                if (disposing && (this.components != null))
                {
                    this.components.Dispose();
                }
            }
            finally
            {
                base.Dispose(disposing);
            }
        }

        [DebuggerStepThrough, MethodImpl(MethodImplOptions.NoInlining)]
        private void InitializeComponent()
        {
            ComponentResourceManager manager = new ComponentResourceManager(typeof(frmFileIsOpen));
            this.TableLayoutPanel1 = new TableLayoutPanel();
            this.OK_Button = new Button();
            this.TableLayoutPanel2 = new TableLayoutPanel();
            this.ListBox1 = new ListBox();
            this.Panel1 = new Panel();
            this.GroupBox1 = new GroupBox();
            this.RadioButton2 = new RadioButton();
            this.RadioButton1 = new RadioButton();
            this.MsgText = new Label();
            this.PictureBox1 = new PictureBox();
            this.TableLayoutPanel1.SuspendLayout();
            this.TableLayoutPanel2.SuspendLayout();
            this.Panel1.SuspendLayout();
            this.GroupBox1.SuspendLayout();
            ((ISupportInitialize)this.PictureBox1).BeginInit();
            base.SuspendLayout();
            manager.ApplyResources(this.TableLayoutPanel1, "TableLayoutPanel1");
            this.TableLayoutPanel1.Controls.Add(this.OK_Button, 0, 0);
            this.TableLayoutPanel1.Name = "TableLayoutPanel1";
            manager.ApplyResources(this.OK_Button, "OK_Button");
            this.OK_Button.Name = "OK_Button";
            manager.ApplyResources(this.TableLayoutPanel2, "TableLayoutPanel2");
            this.TableLayoutPanel2.Controls.Add(this.ListBox1, 0, 0);
            this.TableLayoutPanel2.Controls.Add(this.Panel1, 1, 0);
            this.TableLayoutPanel2.Controls.Add(this.MsgText, 0, 1);
            this.TableLayoutPanel2.Name = "TableLayoutPanel2";
            manager.ApplyResources(this.ListBox1, "ListBox1");
            this.ListBox1.FormattingEnabled = true;
            this.ListBox1.Name = "ListBox1";
            manager.ApplyResources(this.Panel1, "Panel1");
            this.Panel1.Controls.Add(this.GroupBox1);
            this.Panel1.Name = "Panel1";
            manager.ApplyResources(this.GroupBox1, "GroupBox1");
            this.GroupBox1.Controls.Add(this.RadioButton2);
            this.GroupBox1.Controls.Add(this.RadioButton1);
            this.GroupBox1.Name = "GroupBox1";
            this.GroupBox1.TabStop = false;
            manager.ApplyResources(this.RadioButton2, "RadioButton2");
            this.RadioButton2.Checked = true;
            this.RadioButton2.Name = "RadioButton2";
            this.RadioButton2.TabStop = true;
            this.RadioButton2.UseVisualStyleBackColor = true;
            manager.ApplyResources(this.RadioButton1, "RadioButton1");
            this.RadioButton1.Name = "RadioButton1";
            this.RadioButton1.UseVisualStyleBackColor = true;
            manager.ApplyResources(this.MsgText, "MsgText");
            this.TableLayoutPanel2.SetColumnSpan(this.MsgText, 2);
            this.MsgText.Name = "MsgText";
            manager.ApplyResources(this.PictureBox1, "PictureBox1");
            this.PictureBox1.Image = Resources2.LoadImage34();
            this.PictureBox1.Name = "PictureBox1";
            this.PictureBox1.TabStop = false;
            this.AcceptButton = this.OK_Button;
            manager.ApplyResources(this, "$this");
            this.AutoScaleMode = AutoScaleMode.Font;
            this.Controls.Add(this.PictureBox1);
            this.Controls.Add(this.TableLayoutPanel2);
            this.Controls.Add(this.TableLayoutPanel1);
            this.FormBorderStyle = FormBorderStyle.FixedDialog;
            this.MaximizeBox = false;
            this.MinimizeBox = false;
            this.Name = "frmFileIsOpen";
            this.ShowInTaskbar = false;
            this.TableLayoutPanel1.ResumeLayout(false);
            this.TableLayoutPanel1.PerformLayout();
            this.TableLayoutPanel2.ResumeLayout(false);
            this.TableLayoutPanel2.PerformLayout();
            this.Panel1.ResumeLayout(false);
            this.Panel1.PerformLayout();
            this.GroupBox1.ResumeLayout(false);
            this.GroupBox1.PerformLayout();
            ((ISupportInitialize)this.PictureBox1).EndInit();
            base.ResumeLayout(false);
            base.PerformLayout();
        }

        internal virtual TableLayoutPanel TableLayoutPanel1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._TableLayoutPanel1;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                this._TableLayoutPanel1 = value;
            }
        }

        internal virtual Button OK_Button
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._OK_Button;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.OK_Button_Click);
                if (this._OK_Button != null)
                {
                    this._OK_Button.Click -= handler;
                }
                this._OK_Button = value;
                if (this._OK_Button != null)
                {
                    this._OK_Button.Click += handler;
                }
            }
        }

        internal virtual TableLayoutPanel TableLayoutPanel2
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._TableLayoutPanel2;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                this._TableLayoutPanel2 = value;
            }
        }

        internal virtual ListBox ListBox1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._ListBox1;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.ListBox1_SelectedIndexChanged);
                if (this._ListBox1 != null)
                {
                    this._ListBox1.SelectedIndexChanged -= handler;
                }
                this._ListBox1 = value;
                if (this._ListBox1 != null)
                {
                    this._ListBox1.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual Panel Panel1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._Panel1;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                this._Panel1 = value;
            }
        }

        internal virtual GroupBox GroupBox1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._GroupBox1;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                this._GroupBox1 = value;
            }
        }

        internal virtual RadioButton RadioButton2
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._RadioButton2;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                this._RadioButton2 = value;
            }
        }

        internal virtual RadioButton RadioButton1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._RadioButton1;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                this._RadioButton1 = value;
            }
        }

        internal virtual Label MsgText
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._MsgText;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                this._MsgText = value;
            }
        }

        internal virtual PictureBox PictureBox1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return this._PictureBox1;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(this.PictureBox1_Click);
                if (this._PictureBox1 != null)
                {
                    this._PictureBox1.Click -= handler;
                }
                this._PictureBox1 = value;
                if (this._PictureBox1 != null)
                {
                    this._PictureBox1.Click += handler;
                }
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        public frmFileIsOpen()
        {
            base.Load += new EventHandler(this.frmFileIsOpen_Load);
            this.InitializeComponent();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private void frmFileIsOpen_Load(object sender, EventArgs e)
        {
            try
            {
                this.RadioButton1.Checked = false;
                this.RadioButton2.Checked = false;
                this.MsgText.Text = Resources2.LocalizedText7392();
                this.MsgText.ForeColor = Color.Blue;
                this.OK_Button.Focus();
                this.Text = Resources2.Text9662();
                this.GroupBox1.Text = Resources2.frmFileIsOpen16();
                this.RadioButton1.Text = Resources2.LoadText09();
                this.RadioButton2.Text = Resources2.ResourceString28();
                this.OK_Button.Text = Resources2.ResourceString35();
            }
            catch (Exception exception)
            {
                ProjectData.SetProjectError(exception);
                Interaction.MsgBox(Resources2.Text9746() + "frmFileIsOpen_Load" + ": " + exception.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion);
                PowerPointState.Options_Saved = true;
                this.Close();
                ProjectData.ClearProjectError();
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private void ListBox1_SelectedIndexChanged(object sender, EventArgs e)
        {
            this.RadioButton1.Checked = true;
            this.OK_Button.Focus();
            this.Refresh();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private void OK_Button_Click(object sender, EventArgs e)
        {
            try
            {
                this.MsgText.Text = null;
                if (Conversions.ToBoolean(Operators.AndObject(this.RadioButton1.Checked, Operators.CompareObjectEqual(this.ListBox1.SelectedItem, null, false))))
                {
                    Interaction.Beep();
                    this.MsgText.Text = Resources2.LocalizedText22();
                    this.MsgText.ForeColor = Color.Red;
                    this.RadioButton1.Checked = false;
                }
                else
                {
                    if (this.RadioButton1.Checked)
                    {
                        PowerPointState.Output_Path = this.ListBox1.SelectedItem.ToString();
                    }
                    if (this.RadioButton2.Checked)
                    {
                        PowerPointState.Output_Path = null;
                    }
                    base.DialogResult = DialogResult.OK;
                    this.Close();
                }
            }
            catch (Exception exception)
            {
                ProjectData.SetProjectError(exception);
                Interaction.MsgBox(Resources2.Text9704() + "OK_Button_Click" + ": " + exception.Message, MsgBoxStyle.Critical, ThisAddIn.LGPVersion);
                ProjectData.ClearProjectError();
            }
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        private void PictureBox1_Click(object sender, EventArgs e)
        {
            new frmHelp { Text = Resources2.LocalizedString53() + Resources2.frmFileIsOpen2() + Resources2.LocalizedString25(), RichTextBox1 = { Text = Resources2.frmFileIsOpen12() } }.Show();
        }
    }
}
