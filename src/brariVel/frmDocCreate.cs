/*
 * Shows a settings form over the active PowerPoint presentation. It collects options for building
 * a document from that presentation and saves them as tags on the first slide and as static values
 * on OfficeTools.OfficeDocumentTools. On load, it fills its controls from tags saved by an earlier
 * run when the first slide's DocCreate tag is set; otherwise it uses defaults and the first
 * slide's title placeholders. Every option is mirrored as one row of ListBox1, and the settings
 * array keeps one string per row: rows 0 to 14 are fixed options, and rows from 15 on are
 * slide-range layout entries that Add and Remove append and delete, with selectiveCount tracking
 * how many there are. Proceed writes the tags, flags and an image-resolution registry value,
 * applies each selective entry, saves the presentation, then hides the form, writes settings
 * through OfficeDocumentTools and closes.
 */
using App.Resources;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.IO;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using Word = Microsoft.Office.Interop.Word;
using PPT = Microsoft.Office.Interop.PowerPoint;
using Office = Microsoft.Office.Core;

namespace brariVel
{
    [DesignerGenerated]
    public partial class frmDocCreate : Form
    {
        /// <summary>
        /// Container that Dispose releases when it is not null.
        /// </summary>
        private IContainer components = null;

        /// <summary>
        /// Each control field is reached through the property named in its attribute. Properties
        /// that wire events detach the handler from the old control and attach it to the new one,
        /// so a field must be assigned through its property for its handler to run.
        /// </summary>
        [AccessedThroughProperty("GroupBox8")]
        private GroupBox _GroupBox8;

        /// <summary>
        /// Image-type radio buttons. Proceed maps the checked one to three OfficeDocumentTools
        /// values, and settings slot 10 (the DocImageType tag) keeps the chosen button's caption.
        /// </summary>
        [AccessedThroughProperty("ButtonTIF")]
        private RadioButton _ButtonTIF;

        [AccessedThroughProperty("ButtonPNG")]
        private RadioButton _ButtonPNG;

        [AccessedThroughProperty("ButtonJPG")]
        private RadioButton _ButtonJPG;

        [AccessedThroughProperty("GroupBox7")]
        private GroupBox _GroupBox7;

        [AccessedThroughProperty("HelpOnImages")]
        private PictureBox _HelpOnImages;

        /// <summary>
        /// Resolution radio buttons. Proceed writes the checked one's number as a DWORD registry
        /// value, and settings slot 9 (the DocImageDPI tag) keeps the button caption, such as "150
        /// DPI".
        /// </summary>
        [AccessedThroughProperty("Button300")]
        private RadioButton _Button300;

        [AccessedThroughProperty("Button220")]
        private RadioButton _Button220;

        [AccessedThroughProperty("Button150")]
        private RadioButton _Button150;

        [AccessedThroughProperty("Button96")]
        private RadioButton _Button96;

        [AccessedThroughProperty("GroupBox5")]
        private GroupBox _GroupBox5;

        /// <summary>
        /// Orientation radio buttons. Settings slot 3 stores "Portrait" or "Landscape", and Proceed
        /// picks HeaderText and ThisAddIn.sFile from whichever button is checked.
        /// </summary>
        [AccessedThroughProperty("Button_Orientation_Landscape")]
        private RadioButton _Button_Orientation_Landscape;

        [AccessedThroughProperty("Button_Orientation_Portrait")]
        private RadioButton _Button_Orientation_Portrait;

        [AccessedThroughProperty("GroupBox3")]
        private GroupBox _GroupBox3;

        [AccessedThroughProperty("Label1")]
        private Label _Label1;

        /// <summary>
        /// Subtitle and title boxes. Proceed copies them to SourceFileName and SelectedStyleName
        /// and to the DocSubtitle and DocTitle tags.
        /// </summary>
        [AccessedThroughProperty("TextBox_Doc_Subtitle")]
        private TextBox _TextBox_Doc_Subtitle;

        [AccessedThroughProperty("TextBox_Doc_Title")]
        private TextBox _TextBox_Doc_Title;

        [AccessedThroughProperty("Button_Close_TaskPane")]
        private Button _Button_Close_TaskPane;

        [AccessedThroughProperty("GroupBox2")]
        private GroupBox _GroupBox2;

        /// <summary>
        /// The presenter, participant, delivery-time and producer checkboxes map to settings slots
        /// 11, 12, 13 and 14 and to the DocPresenter, DocParticipant, DocDelivery and DocProducer
        /// tags.
        /// </summary>
        [AccessedThroughProperty("ChkBoxPresenter")]
        private CheckBox _ChkBoxPresenter;

        [AccessedThroughProperty("ChkBoxParticipant")]
        private CheckBox _ChkBoxParticipant;

        /// <summary>
        /// Status line. Handlers clear it first and then write a resource message, blue on success
        /// and red when an entry is rejected.
        /// </summary>
        [AccessedThroughProperty("MsgText")]
        private Label _MsgText;

        /// <summary>
        /// The hide-notes, hide-capture and hide-slide checkboxes map to settings slots 7, 8 and 6
        /// and to the tags of the same order.
        /// </summary>
        [AccessedThroughProperty("ChkBoxHideNotes")]
        private CheckBox _ChkBoxHideNotes;

        [AccessedThroughProperty("ChkBoxHideCapture")]
        private CheckBox _ChkBoxHideCapture;

        /// <summary>
        /// Removes a selected ListBox1 row, but only rows from 15 on, which are the selective
        /// entries.
        /// </summary>
        [AccessedThroughProperty("Button_Remove_Selective")]
        private Button _Button_Remove_Selective;

        [AccessedThroughProperty("ChkBoxHideSlide")]
        private CheckBox _ChkBoxHideSlide;

        /// <summary>
        /// Appends one selective entry, made of a slide-range text and a layout number, as a new
        /// ListBox1 row.
        /// </summary>
        [AccessedThroughProperty("Button_Add_Selective")]
        private Button _Button_Add_Selective;

        /// <summary>
        /// When checked, enables the slide-range and selective-layout inputs and disables the
        /// default-layout ones.
        /// </summary>
        [AccessedThroughProperty("Button_Lay_Selective")]
        private RadioButton _Button_Lay_Selective;

        /// <summary>
        /// Applies the number in TextBox_DefaultLayout as the default layout for all slides.
        /// </summary>
        [AccessedThroughProperty("Button_Change_Default")]
        private Button _Button_Change_Default;

        /// <summary>
        /// When checked, enables the default-layout inputs and disables the selective ones; the
        /// designer checks it by default.
        /// </summary>
        [AccessedThroughProperty("Button_Lay_Default")]
        private RadioButton _Button_Lay_Default;

        /// <summary>
        /// Slide-range text for a selective entry. Add stores it exactly as typed and only checks
        /// that it is not empty.
        /// </summary>
        [AccessedThroughProperty("TextBox_Selective_Slides")]
        private TextBox _TextBox_Selective_Slides;

        [AccessedThroughProperty("GroupBox1")]
        private GroupBox _GroupBox1;

        /// <summary>
        /// Opens the TOC marker dialog modally while this form is hidden.
        /// </summary>
        [AccessedThroughProperty("Button_TOC_Markers")]
        private Button _Button_TOC_Markers;

        [AccessedThroughProperty("HelpOnTopics")]
        private PictureBox _HelpOnTopics;

        /// <summary>
        /// The single table-of-contents organisation option. Row 4 of ListBox1 shows its caption.
        /// </summary>
        [AccessedThroughProperty("Button_Org_Selledor")]
        private RadioButton _Button_Org_Selledor;

        /// <summary>
        /// Writes everything and closes the form.
        /// </summary>
        [AccessedThroughProperty("Button_Continue_Settings")]
        private Button _Button_Continue_Settings;

        /// <summary>
        /// Cover-page option, checked in the designer, mapped to settings slot 2 and the
        /// DocCoverPage tag.
        /// </summary>
        [AccessedThroughProperty("ChkBoxCoverPage")]
        private CheckBox _ChkBoxCoverPage;

        /// <summary>
        /// Layout number for a selective entry, accepted in the range 1 to 18; the designer limits
        /// it to two characters.
        /// </summary>
        [AccessedThroughProperty("TextBox_SelectiveLayout")]
        private TextBox _TextBox_SelectiveLayout;

        [AccessedThroughProperty("Label5")]
        private Label _Label5;

        [AccessedThroughProperty("Label4")]
        private Label _Label4;

        /// <summary>
        /// Layout number for the default layout, accepted in the range 1 to 18 and limited to two
        /// characters.
        /// </summary>
        [AccessedThroughProperty("TextBox_DefaultLayout")]
        private TextBox _TextBox_DefaultLayout;

        [AccessedThroughProperty("Label2")]
        private Label _Label2;

        [AccessedThroughProperty("GroupBox6")]
        private GroupBox _GroupBox6;

        /// <summary>
        /// Summary list, one row per option. A row's index is also its index in settings, so code
        /// that adds or removes rows must keep the two aligned.
        /// </summary>
        [AccessedThroughProperty("ListBox1")]
        private ListBox _ListBox1;

        [AccessedThroughProperty("HelpOnRemove")]
        private PictureBox _HelpOnRemove;

        [AccessedThroughProperty("ChkBoxTime")]
        private CheckBox _ChkBoxTime;

        [AccessedThroughProperty("PictureBox2")]
        private PictureBox _PictureBox2;

        [AccessedThroughProperty("ChkBoxProducer")]
        private CheckBox _ChkBoxProducer;

        [AccessedThroughProperty("GroupBox4")]
        private GroupBox _GroupBox4;

        [AccessedThroughProperty("PictureBox3")]
        private PictureBox _PictureBox3;

        /// <summary>
        /// Eighteen rows, "Slide Layout # 1" to "# 18". Row n-1 corresponds to layoutNames[n-1].
        /// </summary>
        [AccessedThroughProperty("ListBox2")]
        private ListBox _ListBox2;

        [AccessedThroughProperty("Label3")]
        private Label _Label3;

        [AccessedThroughProperty("HelpOnLayout")]
        private PictureBox _HelpOnLayout;

        /// <summary>
        /// Loop counter kept as a field rather than a local. The load loops and the proceed loop
        /// both reuse it, so neither may run inside the other.
        /// </summary>
        private int loopIndex;

        private int iPptRet;

        /// <summary>
        /// Number of selective rows, meaning ListBox1 rows from 15 on. It is read from
        /// DocExpectedSelectivePages at load, rises with Add, falls with Remove, and Proceed writes
        /// it back to that tag.
        /// </summary>
        private int selectiveCount;

        /// <summary>
        /// Zero-based index into layoutNames and ListBox2, set while a handler converts a typed
        /// layout number. Handlers put it back to -1 when done.
        /// </summary>
        private int layoutIndex;

        /// <summary>
        /// Running PowerPoint instance, captured in Load.
        /// </summary>
        private PPT.Application PPTapp;

        /// <summary>
        /// Active presentation, captured in Load; every tag read and write in this form goes
        /// through it.
        /// </summary>
        private PPT.Presentation pptSource;

        /// <summary>
        /// Set true while Load fills the controls and cleared at the end of Load's try block.
        /// </summary>
        private bool isLoading;

        /// <summary>
        /// Set once the TOC marker dialog has been shown and closed.
        /// </summary>
        private bool markersEdited;

        /// <summary>
        /// One string per ListBox1 row: slots 0 to 14 hold the fixed options and slots from 15 on
        /// hold selective entries. The 1000 slots bound how many rows Add can store.
        /// </summary>
        private string[] settings;

        /// <summary>
        /// Eighteen layout names. Tags and settings store these names rather than numbers, and name
        /// n-1 belongs to "Slide Layout # n".
        /// </summary>
        private string[] layoutNames;

        /// <summary>
        /// Eighteen XML strings, one per layout, at the same indexes as layoutNames.
        /// </summary>
        private string[] layoutXml;

        [MethodImpl(MethodImplOptions.NoInlining)]
        public frmDocCreate()
        {
            // The Load handler is attached first. The arrays are allocated before
            // InitializeComponent, because its Checked assignments can already raise the
            // CheckedChanged handlers that the control properties wire up.
            base.Load += new EventHandler(frmDocCreate_Load);
            settings = new string[1000];
            layoutNames = new string[18];
            layoutXml = new string[18];
            InitializeComponent();
        }

        [MethodImpl(MethodImplOptions.NoInlining)]
        [DebuggerNonUserCode]
        protected override void Dispose(bool disposing)
        {
            // The try/finally runs base.Dispose even when disposing the components throws.
            try
            {
                // Components are released only on an explicit Dispose, not when called from a
                // finalizer with disposing false.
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
        /// Builds the layout and sets the starting choices that Load reads in its no-saved-settings
        /// branch: JPG, 150 DPI, portrait, cover page checked, and both the default-layout and TOC
        /// radios checked. Each control is assigned through its property, so event handlers are
        /// attached as the controls are created, and the Checked = true lines already raise those
        /// handlers. The form is centred on screen and kept above other windows.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        [DebuggerStepThrough]
        private void InitializeComponent()
        {
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(frmDocCreate));
            GroupBox8 = new System.Windows.Forms.GroupBox();
            ButtonTIF = new System.Windows.Forms.RadioButton();
            ButtonPNG = new System.Windows.Forms.RadioButton();
            ButtonJPG = new System.Windows.Forms.RadioButton();
            GroupBox7 = new System.Windows.Forms.GroupBox();
            HelpOnImages = new System.Windows.Forms.PictureBox();
            Button300 = new System.Windows.Forms.RadioButton();
            Button220 = new System.Windows.Forms.RadioButton();
            Button150 = new System.Windows.Forms.RadioButton();
            Button96 = new System.Windows.Forms.RadioButton();
            GroupBox5 = new System.Windows.Forms.GroupBox();
            Button_Orientation_Landscape = new System.Windows.Forms.RadioButton();
            Button_Orientation_Portrait = new System.Windows.Forms.RadioButton();
            GroupBox3 = new System.Windows.Forms.GroupBox();
            ChkBoxCoverPage = new System.Windows.Forms.CheckBox();
            Label1 = new System.Windows.Forms.Label();
            TextBox_Doc_Subtitle = new System.Windows.Forms.TextBox();
            TextBox_Doc_Title = new System.Windows.Forms.TextBox();
            Button_Close_TaskPane = new System.Windows.Forms.Button();
            GroupBox2 = new System.Windows.Forms.GroupBox();
            HelpOnLayout = new System.Windows.Forms.PictureBox();
            GroupBox4 = new System.Windows.Forms.GroupBox();
            Label3 = new System.Windows.Forms.Label();
            PictureBox3 = new System.Windows.Forms.PictureBox();
            ListBox2 = new System.Windows.Forms.ListBox();
            ChkBoxProducer = new System.Windows.Forms.CheckBox();
            ChkBoxTime = new System.Windows.Forms.CheckBox();
            TextBox_SelectiveLayout = new System.Windows.Forms.TextBox();
            Label5 = new System.Windows.Forms.Label();
            Label4 = new System.Windows.Forms.Label();
            TextBox_DefaultLayout = new System.Windows.Forms.TextBox();
            Label2 = new System.Windows.Forms.Label();
            ChkBoxPresenter = new System.Windows.Forms.CheckBox();
            ChkBoxParticipant = new System.Windows.Forms.CheckBox();
            ChkBoxHideNotes = new System.Windows.Forms.CheckBox();
            ChkBoxHideCapture = new System.Windows.Forms.CheckBox();
            ChkBoxHideSlide = new System.Windows.Forms.CheckBox();
            Button_Add_Selective = new System.Windows.Forms.Button();
            Button_Lay_Selective = new System.Windows.Forms.RadioButton();
            Button_Change_Default = new System.Windows.Forms.Button();
            Button_Lay_Default = new System.Windows.Forms.RadioButton();
            TextBox_Selective_Slides = new System.Windows.Forms.TextBox();
            Button_Remove_Selective = new System.Windows.Forms.Button();
            MsgText = new System.Windows.Forms.Label();
            GroupBox1 = new System.Windows.Forms.GroupBox();
            Button_TOC_Markers = new System.Windows.Forms.Button();
            HelpOnTopics = new System.Windows.Forms.PictureBox();
            Button_Org_Selledor = new System.Windows.Forms.RadioButton();
            Button_Continue_Settings = new System.Windows.Forms.Button();
            GroupBox6 = new System.Windows.Forms.GroupBox();
            HelpOnRemove = new System.Windows.Forms.PictureBox();
            ListBox1 = new System.Windows.Forms.ListBox();
            PictureBox2 = new System.Windows.Forms.PictureBox();
            GroupBox8.SuspendLayout();
            GroupBox7.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(HelpOnImages)).BeginInit();
            GroupBox5.SuspendLayout();
            GroupBox3.SuspendLayout();
            GroupBox2.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(HelpOnLayout)).BeginInit();
            GroupBox4.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(PictureBox3)).BeginInit();
            GroupBox1.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(HelpOnTopics)).BeginInit();
            GroupBox6.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)(HelpOnRemove)).BeginInit();
            ((System.ComponentModel.ISupportInitialize)(PictureBox2)).BeginInit();
            SuspendLayout();
            // 
            // GroupBox8
            // 
            GroupBox8.Controls.Add(ButtonTIF);
            GroupBox8.Controls.Add(ButtonPNG);
            GroupBox8.Controls.Add(ButtonJPG);
            GroupBox8.Location = new System.Drawing.Point(618, 12);
            GroupBox8.Name = "GroupBox8";
            GroupBox8.Size = new System.Drawing.Size(75, 101);
            GroupBox8.TabIndex = 31;
            GroupBox8.TabStop = false;
            GroupBox8.Text = "Image Type:";
            // 
            // ButtonTIF
            // 
            ButtonTIF.AutoSize = true;
            ButtonTIF.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ButtonTIF.Location = new System.Drawing.Point(7, 65);
            ButtonTIF.Name = "ButtonTIF";
            ButtonTIF.Size = new System.Drawing.Size(41, 17);
            ButtonTIF.TabIndex = 2;
            ButtonTIF.Text = "TIF";
            ButtonTIF.UseVisualStyleBackColor = true;
            // 
            // ButtonPNG
            // 
            ButtonPNG.AutoSize = true;
            ButtonPNG.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ButtonPNG.Location = new System.Drawing.Point(7, 42);
            ButtonPNG.Name = "ButtonPNG";
            ButtonPNG.Size = new System.Drawing.Size(48, 17);
            ButtonPNG.TabIndex = 1;
            ButtonPNG.Text = "PNG";
            ButtonPNG.UseVisualStyleBackColor = true;
            // 
            // ButtonJPG
            // 
            ButtonJPG.AutoSize = true;
            ButtonJPG.Checked = true;
            ButtonJPG.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ButtonJPG.Location = new System.Drawing.Point(7, 20);
            ButtonJPG.Name = "ButtonJPG";
            ButtonJPG.Size = new System.Drawing.Size(45, 17);
            ButtonJPG.TabIndex = 0;
            ButtonJPG.TabStop = true;
            ButtonJPG.Text = "JPG";
            ButtonJPG.UseVisualStyleBackColor = true;
            // 
            // GroupBox7
            // 
            GroupBox7.AutoSize = true;
            GroupBox7.Controls.Add(HelpOnImages);
            GroupBox7.Controls.Add(Button300);
            GroupBox7.Controls.Add(Button220);
            GroupBox7.Controls.Add(Button150);
            GroupBox7.Controls.Add(Button96);
            GroupBox7.Location = new System.Drawing.Point(448, 12);
            GroupBox7.Name = "GroupBox7";
            GroupBox7.Size = new System.Drawing.Size(164, 101);
            GroupBox7.TabIndex = 30;
            GroupBox7.TabStop = false;
            GroupBox7.Text = "Image Size:";
            // 
            // HelpOnImages
            // 
            HelpOnImages.Image = Resources2.Help;
            HelpOnImages.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            HelpOnImages.Location = new System.Drawing.Point(133, 62);
            HelpOnImages.Name = "HelpOnImages";
            HelpOnImages.Size = new System.Drawing.Size(20, 20);
            HelpOnImages.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage;
            HelpOnImages.TabIndex = 20;
            HelpOnImages.TabStop = false;
            // 
            // Button300
            // 
            Button300.AutoSize = true;
            Button300.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button300.Location = new System.Drawing.Point(75, 43);
            Button300.Name = "Button300";
            Button300.Size = new System.Drawing.Size(63, 17);
            Button300.TabIndex = 5;
            Button300.Text = "300 DPI";
            Button300.UseVisualStyleBackColor = true;
            // 
            // Button220
            // 
            Button220.AutoSize = true;
            Button220.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button220.Location = new System.Drawing.Point(75, 20);
            Button220.Name = "Button220";
            Button220.Size = new System.Drawing.Size(63, 17);
            Button220.TabIndex = 2;
            Button220.Text = "220 DPI";
            Button220.UseVisualStyleBackColor = true;
            // 
            // Button150
            // 
            Button150.AutoSize = true;
            Button150.Checked = true;
            Button150.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button150.Location = new System.Drawing.Point(6, 43);
            Button150.Name = "Button150";
            Button150.Size = new System.Drawing.Size(63, 17);
            Button150.TabIndex = 1;
            Button150.TabStop = true;
            Button150.Text = "150 DPI";
            Button150.UseVisualStyleBackColor = true;
            // 
            // Button96
            // 
            Button96.AutoSize = true;
            Button96.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button96.Location = new System.Drawing.Point(6, 20);
            Button96.Name = "Button96";
            Button96.Size = new System.Drawing.Size(57, 17);
            Button96.TabIndex = 0;
            Button96.Text = "96 DPI";
            Button96.UseVisualStyleBackColor = true;
            // 
            // GroupBox5
            // 
            GroupBox5.AutoSize = true;
            GroupBox5.Controls.Add(Button_Orientation_Landscape);
            GroupBox5.Controls.Add(Button_Orientation_Portrait);
            GroupBox5.ForeColor = System.Drawing.SystemColors.ControlText;
            GroupBox5.Location = new System.Drawing.Point(331, 12);
            GroupBox5.Name = "GroupBox5";
            GroupBox5.Size = new System.Drawing.Size(106, 100);
            GroupBox5.TabIndex = 28;
            GroupBox5.TabStop = false;
            GroupBox5.Text = "Page Orientation:";
            // 
            // Button_Orientation_Landscape
            // 
            Button_Orientation_Landscape.AutoSize = true;
            Button_Orientation_Landscape.ForeColor = System.Drawing.SystemColors.ControlText;
            Button_Orientation_Landscape.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Orientation_Landscape.Location = new System.Drawing.Point(6, 43);
            Button_Orientation_Landscape.Name = "Button_Orientation_Landscape";
            Button_Orientation_Landscape.Size = new System.Drawing.Size(78, 17);
            Button_Orientation_Landscape.TabIndex = 3;
            Button_Orientation_Landscape.Text = "Landscape";
            Button_Orientation_Landscape.UseVisualStyleBackColor = true;
            // 
            // Button_Orientation_Portrait
            // 
            Button_Orientation_Portrait.AutoSize = true;
            Button_Orientation_Portrait.Checked = true;
            Button_Orientation_Portrait.ForeColor = System.Drawing.SystemColors.ControlText;
            Button_Orientation_Portrait.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Orientation_Portrait.Location = new System.Drawing.Point(7, 20);
            Button_Orientation_Portrait.Name = "Button_Orientation_Portrait";
            Button_Orientation_Portrait.Size = new System.Drawing.Size(58, 17);
            Button_Orientation_Portrait.TabIndex = 0;
            Button_Orientation_Portrait.TabStop = true;
            Button_Orientation_Portrait.Text = "Portrait";
            Button_Orientation_Portrait.UseVisualStyleBackColor = true;
            // 
            // GroupBox3
            // 
            GroupBox3.Controls.Add(ChkBoxCoverPage);
            GroupBox3.Controls.Add(Label1);
            GroupBox3.Controls.Add(TextBox_Doc_Subtitle);
            GroupBox3.Controls.Add(TextBox_Doc_Title);
            GroupBox3.Location = new System.Drawing.Point(12, 12);
            GroupBox3.Name = "GroupBox3";
            GroupBox3.Size = new System.Drawing.Size(313, 100);
            GroupBox3.TabIndex = 27;
            GroupBox3.TabStop = false;
            GroupBox3.Text = "Create Document From Presentation:";
            // 
            // ChkBoxCoverPage
            // 
            ChkBoxCoverPage.AutoSize = true;
            ChkBoxCoverPage.Checked = true;
            ChkBoxCoverPage.CheckState = System.Windows.Forms.CheckState.Checked;
            ChkBoxCoverPage.Location = new System.Drawing.Point(19, 71);
            ChkBoxCoverPage.Name = "ChkBoxCoverPage";
            ChkBoxCoverPage.Size = new System.Drawing.Size(206, 17);
            ChkBoxCoverPage.TabIndex = 2;
            ChkBoxCoverPage.Text = "Insert Cover Page supplied by Selledor";
            ChkBoxCoverPage.UseVisualStyleBackColor = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label1.Location = new System.Drawing.Point(16, 48);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(42, 13);
            Label1.TabIndex = 1;
            Label1.Text = "Subtitle";
            // 
            // TextBox_Doc_Subtitle
            // 
            TextBox_Doc_Subtitle.Location = new System.Drawing.Point(76, 45);
            TextBox_Doc_Subtitle.Name = "TextBox_Doc_Subtitle";
            TextBox_Doc_Subtitle.Size = new System.Drawing.Size(226, 20);
            TextBox_Doc_Subtitle.TabIndex = 0;
            // 
            // TextBox_Doc_Title
            // 
            TextBox_Doc_Title.Location = new System.Drawing.Point(10, 19);
            TextBox_Doc_Title.Name = "TextBox_Doc_Title";
            TextBox_Doc_Title.Size = new System.Drawing.Size(292, 20);
            TextBox_Doc_Title.TabIndex = 0;
            // 
            // Button_Close_TaskPane
            // 
            Button_Close_TaskPane.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            Button_Close_TaskPane.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Close_TaskPane.Location = new System.Drawing.Point(510, 465);
            Button_Close_TaskPane.Name = "Button_Close_TaskPane";
            Button_Close_TaskPane.Size = new System.Drawing.Size(75, 23);
            Button_Close_TaskPane.TabIndex = 26;
            Button_Close_TaskPane.Text = "Cancel";
            Button_Close_TaskPane.UseVisualStyleBackColor = true;
            // 
            // GroupBox2
            // 
            GroupBox2.Controls.Add(HelpOnLayout);
            GroupBox2.Controls.Add(GroupBox4);
            GroupBox2.Controls.Add(ChkBoxProducer);
            GroupBox2.Controls.Add(ChkBoxTime);
            GroupBox2.Controls.Add(TextBox_SelectiveLayout);
            GroupBox2.Controls.Add(Label5);
            GroupBox2.Controls.Add(Label4);
            GroupBox2.Controls.Add(TextBox_DefaultLayout);
            GroupBox2.Controls.Add(Label2);
            GroupBox2.Controls.Add(ChkBoxPresenter);
            GroupBox2.Controls.Add(ChkBoxParticipant);
            GroupBox2.Controls.Add(ChkBoxHideNotes);
            GroupBox2.Controls.Add(ChkBoxHideCapture);
            GroupBox2.Controls.Add(ChkBoxHideSlide);
            GroupBox2.Controls.Add(Button_Add_Selective);
            GroupBox2.Controls.Add(Button_Lay_Selective);
            GroupBox2.Controls.Add(Button_Change_Default);
            GroupBox2.Controls.Add(Button_Lay_Default);
            GroupBox2.Controls.Add(TextBox_Selective_Slides);
            GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            GroupBox2.Location = new System.Drawing.Point(12, 118);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new System.Drawing.Size(425, 317);
            GroupBox2.TabIndex = 24;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Select Slide Layout Options:";
            // 
            // HelpOnLayout
            // 
            HelpOnLayout.Image = Resources2.Help;
            HelpOnLayout.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            HelpOnLayout.Location = new System.Drawing.Point(131, 13);
            HelpOnLayout.Name = "HelpOnLayout";
            HelpOnLayout.Size = new System.Drawing.Size(20, 20);
            HelpOnLayout.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            HelpOnLayout.TabIndex = 32;
            HelpOnLayout.TabStop = false;
            // 
            // GroupBox4
            // 
            GroupBox4.Controls.Add(Label3);
            GroupBox4.Controls.Add(PictureBox3);
            GroupBox4.Controls.Add(ListBox2);
            GroupBox4.Location = new System.Drawing.Point(154, 19);
            GroupBox4.Name = "GroupBox4";
            GroupBox4.Size = new System.Drawing.Size(261, 292);
            GroupBox4.TabIndex = 31;
            GroupBox4.TabStop = false;
            GroupBox4.Text = "Predefined PowerPoint Layouts";
            // 
            // Label3
            // 
            Label3.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            Label3.ForeColor = System.Drawing.Color.Black;
            Label3.ImageAlign = System.Drawing.ContentAlignment.TopLeft;
            Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Label3.Location = new System.Drawing.Point(17, 246);
            Label3.Name = "Label3";
            Label3.Size = new System.Drawing.Size(232, 36);
            Label3.TabIndex = 22;
            Label3.Text = "msg";
            // 
            // PictureBox3
            // 
            PictureBox3.Image = Resources2.GetBitmap29();
            PictureBox3.Location = new System.Drawing.Point(97, 25);
            PictureBox3.Name = "PictureBox3";
            PictureBox3.Size = new System.Drawing.Size(158, 211);
            PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            PictureBox3.TabIndex = 1;
            PictureBox3.TabStop = false;
            // 
            // ListBox2
            // 
            ListBox2.FormattingEnabled = true;
            ListBox2.Location = new System.Drawing.Point(20, 22);
            ListBox2.Name = "ListBox2";
            ListBox2.Size = new System.Drawing.Size(60, 212);
            ListBox2.TabIndex = 0;
            // 
            // ChkBoxProducer
            // 
            ChkBoxProducer.AutoSize = true;
            ChkBoxProducer.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ChkBoxProducer.Location = new System.Drawing.Point(6, 215);
            ChkBoxProducer.Name = "ChkBoxProducer";
            ChkBoxProducer.Size = new System.Drawing.Size(124, 17);
            ChkBoxProducer.TabIndex = 30;
            ChkBoxProducer.Text = "Presenter broadcast";
            ChkBoxProducer.UseVisualStyleBackColor = true;
            // 
            // ChkBoxTime
            // 
            ChkBoxTime.AutoSize = true;
            ChkBoxTime.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ChkBoxTime.Location = new System.Drawing.Point(6, 146);
            ChkBoxTime.Name = "ChkBoxTime";
            ChkBoxTime.Size = new System.Drawing.Size(135, 17);
            ChkBoxTime.TabIndex = 29;
            ChkBoxTime.Text = "Delivery time available";
            ChkBoxTime.UseVisualStyleBackColor = true;
            // 
            // TextBox_SelectiveLayout
            // 
            TextBox_SelectiveLayout.Location = new System.Drawing.Point(64, 120);
            TextBox_SelectiveLayout.MaxLength = 2;
            TextBox_SelectiveLayout.Name = "TextBox_SelectiveLayout";
            TextBox_SelectiveLayout.Size = new System.Drawing.Size(24, 20);
            TextBox_SelectiveLayout.TabIndex = 28;
            TextBox_SelectiveLayout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // Label5
            // 
            Label5.AutoSize = true;
            Label5.Location = new System.Drawing.Point(9, 123);
            Label5.Name = "Label5";
            Label5.Size = new System.Drawing.Size(48, 13);
            Label5.TabIndex = 27;
            Label5.Text = "Edit No.";
            // 
            // Label4
            // 
            Label4.AutoSize = true;
            Label4.Location = new System.Drawing.Point(9, 97);
            Label4.Name = "Label4";
            Label4.Size = new System.Drawing.Size(35, 13);
            Label4.TabIndex = 26;
            Label4.Text = "Slides";
            // 
            // TextBox_DefaultLayout
            // 
            TextBox_DefaultLayout.Location = new System.Drawing.Point(64, 41);
            TextBox_DefaultLayout.MaxLength = 2;
            TextBox_DefaultLayout.Name = "TextBox_DefaultLayout";
            TextBox_DefaultLayout.Size = new System.Drawing.Size(24, 20);
            TextBox_DefaultLayout.TabIndex = 25;
            TextBox_DefaultLayout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center;
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(9, 44);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(48, 13);
            Label2.TabIndex = 24;
            Label2.Text = "Edit No.";
            // 
            // ChkBoxPresenter
            // 
            ChkBoxPresenter.AutoSize = true;
            ChkBoxPresenter.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ChkBoxPresenter.Location = new System.Drawing.Point(6, 169);
            ChkBoxPresenter.Name = "ChkBoxPresenter";
            ChkBoxPresenter.Size = new System.Drawing.Size(126, 17);
            ChkBoxPresenter.TabIndex = 23;
            ChkBoxPresenter.Text = "Includes Presenter";
            ChkBoxPresenter.UseVisualStyleBackColor = true;
            // 
            // ChkBoxParticipant
            // 
            ChkBoxParticipant.AutoSize = true;
            ChkBoxParticipant.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ChkBoxParticipant.Location = new System.Drawing.Point(6, 192);
            ChkBoxParticipant.Name = "ChkBoxParticipant";
            ChkBoxParticipant.Size = new System.Drawing.Size(131, 17);
            ChkBoxParticipant.TabIndex = 22;
            ChkBoxParticipant.Text = "Includes Participants";
            ChkBoxParticipant.UseVisualStyleBackColor = true;
            // 
            // ChkBoxHideNotes
            // 
            ChkBoxHideNotes.AutoSize = true;
            ChkBoxHideNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ChkBoxHideNotes.Location = new System.Drawing.Point(6, 261);
            ChkBoxHideNotes.Name = "ChkBoxHideNotes";
            ChkBoxHideNotes.Size = new System.Drawing.Size(103, 17);
            ChkBoxHideNotes.TabIndex = 20;
            ChkBoxHideNotes.Text = "Hide Note pages";
            ChkBoxHideNotes.UseVisualStyleBackColor = true;
            // 
            // ChkBoxHideCapture
            // 
            ChkBoxHideCapture.AutoSize = true;
            ChkBoxHideCapture.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ChkBoxHideCapture.Location = new System.Drawing.Point(6, 284);
            ChkBoxHideCapture.Name = "ChkBoxHideCapture";
            ChkBoxHideCapture.Size = new System.Drawing.Size(142, 17);
            ChkBoxHideCapture.TabIndex = 4;
            ChkBoxHideCapture.Text = "Hide Capture/OCR pages";
            ChkBoxHideCapture.UseVisualStyleBackColor = true;
            // 
            // ChkBoxHideSlide
            // 
            ChkBoxHideSlide.AutoSize = true;
            ChkBoxHideSlide.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            ChkBoxHideSlide.Location = new System.Drawing.Point(6, 238);
            ChkBoxHideSlide.Name = "ChkBoxHideSlide";
            ChkBoxHideSlide.Size = new System.Drawing.Size(98, 17);
            ChkBoxHideSlide.TabIndex = 3;
            ChkBoxHideSlide.Text = "Hide SLIDE.Xpr";
            ChkBoxHideSlide.UseVisualStyleBackColor = true;
            // 
            // Button_Add_Selective
            // 
            Button_Add_Selective.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Add_Selective.Location = new System.Drawing.Point(94, 120);
            Button_Add_Selective.Name = "Button_Add_Selective";
            Button_Add_Selective.Size = new System.Drawing.Size(54, 23);
            Button_Add_Selective.TabIndex = 17;
            Button_Add_Selective.Text = "Add";
            Button_Add_Selective.UseVisualStyleBackColor = true;
            // 
            // Button_Lay_Selective
            // 
            Button_Lay_Selective.AutoSize = true;
            Button_Lay_Selective.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Lay_Selective.Location = new System.Drawing.Point(6, 73);
            Button_Lay_Selective.Name = "Button_Lay_Selective";
            Button_Lay_Selective.Size = new System.Drawing.Size(135, 17);
            Button_Lay_Selective.TabIndex = 15;
            Button_Lay_Selective.Text = "Use Selected Layout";
            Button_Lay_Selective.UseVisualStyleBackColor = true;
            // 
            // Button_Change_Default
            // 
            Button_Change_Default.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Change_Default.Location = new System.Drawing.Point(94, 39);
            Button_Change_Default.Name = "Button_Change_Default";
            Button_Change_Default.Size = new System.Drawing.Size(54, 23);
            Button_Change_Default.TabIndex = 14;
            Button_Change_Default.Text = "Add";
            Button_Change_Default.UseVisualStyleBackColor = true;
            // 
            // Button_Lay_Default
            // 
            Button_Lay_Default.AutoSize = true;
            Button_Lay_Default.Checked = true;
            Button_Lay_Default.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Lay_Default.Location = new System.Drawing.Point(6, 19);
            Button_Lay_Default.Name = "Button_Lay_Default";
            Button_Lay_Default.Size = new System.Drawing.Size(119, 17);
            Button_Lay_Default.TabIndex = 12;
            Button_Lay_Default.TabStop = true;
            Button_Lay_Default.Text = "QUAVIRO Default Layout";
            Button_Lay_Default.UseVisualStyleBackColor = true;
            // 
            // TextBox_Selective_Slides
            // 
            TextBox_Selective_Slides.Location = new System.Drawing.Point(48, 94);
            TextBox_Selective_Slides.Name = "TextBox_Selective_Slides";
            TextBox_Selective_Slides.Size = new System.Drawing.Size(89, 20);
            TextBox_Selective_Slides.TabIndex = 8;
            // 
            // Button_Remove_Selective
            // 
            Button_Remove_Selective.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Remove_Selective.Location = new System.Drawing.Point(6, 159);
            Button_Remove_Selective.Name = "Button_Remove_Selective";
            Button_Remove_Selective.Size = new System.Drawing.Size(75, 23);
            Button_Remove_Selective.TabIndex = 18;
            Button_Remove_Selective.Text = "Remove";
            Button_Remove_Selective.UseVisualStyleBackColor = true;
            // 
            // MsgText
            // 
            MsgText.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            MsgText.AutoSize = true;
            MsgText.ForeColor = System.Drawing.Color.Blue;
            MsgText.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            MsgText.Location = new System.Drawing.Point(135, 465);
            MsgText.Name = "MsgText";
            MsgText.Size = new System.Drawing.Size(25, 13);
            MsgText.TabIndex = 21;
            MsgText.Text = "msg";
            // 
            // GroupBox1
            // 
            GroupBox1.Controls.Add(Button_TOC_Markers);
            GroupBox1.Controls.Add(HelpOnTopics);
            GroupBox1.Controls.Add(Button_Org_Selledor);
            GroupBox1.Location = new System.Drawing.Point(443, 118);
            GroupBox1.Name = "GroupBox1";
            GroupBox1.Size = new System.Drawing.Size(250, 108);
            GroupBox1.TabIndex = 23;
            GroupBox1.TabStop = false;
            GroupBox1.Text = "Table of Contents Layout";
            // 
            // Button_TOC_Markers
            // 
            Button_TOC_Markers.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_TOC_Markers.Location = new System.Drawing.Point(41, 43);
            Button_TOC_Markers.Name = "Button_TOC_Markers";
            Button_TOC_Markers.Size = new System.Drawing.Size(102, 47);
            Button_TOC_Markers.TabIndex = 11;
            Button_TOC_Markers.Text = "Edit TOC Markers";
            Button_TOC_Markers.UseVisualStyleBackColor = true;
            // 
            // HelpOnTopics
            // 
            HelpOnTopics.Image = Resources2.Help;
            HelpOnTopics.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            HelpOnTopics.Location = new System.Drawing.Point(182, 54);
            HelpOnTopics.Name = "HelpOnTopics";
            HelpOnTopics.Size = new System.Drawing.Size(20, 20);
            HelpOnTopics.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            HelpOnTopics.TabIndex = 10;
            HelpOnTopics.TabStop = false;
            // 
            // Button_Org_Selledor
            // 
            Button_Org_Selledor.AutoSize = true;
            Button_Org_Selledor.Checked = true;
            Button_Org_Selledor.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Org_Selledor.Location = new System.Drawing.Point(6, 20);
            Button_Org_Selledor.Name = "Button_Org_Selledor";
            Button_Org_Selledor.Size = new System.Drawing.Size(214, 17);
            Button_Org_Selledor.TabIndex = 7;
            Button_Org_Selledor.TabStop = true;
            Button_Org_Selledor.Text = "Organize Slides Using QUAVIRO Default TOC";
            Button_Org_Selledor.UseVisualStyleBackColor = true;
            // 
            // Button_Continue_Settings
            // 
            Button_Continue_Settings.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Right)));
            Button_Continue_Settings.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            Button_Continue_Settings.Location = new System.Drawing.Point(612, 465);
            Button_Continue_Settings.Name = "Button_Continue_Settings";
            Button_Continue_Settings.Size = new System.Drawing.Size(75, 23);
            Button_Continue_Settings.TabIndex = 25;
            Button_Continue_Settings.Text = "Proceed";
            Button_Continue_Settings.UseVisualStyleBackColor = true;
            // 
            // GroupBox6
            // 
            GroupBox6.Controls.Add(HelpOnRemove);
            GroupBox6.Controls.Add(ListBox1);
            GroupBox6.Controls.Add(Button_Remove_Selective);
            GroupBox6.Location = new System.Drawing.Point(443, 232);
            GroupBox6.Name = "GroupBox6";
            GroupBox6.Size = new System.Drawing.Size(250, 203);
            GroupBox6.TabIndex = 32;
            GroupBox6.TabStop = false;
            GroupBox6.Text = "Edit Layout Selections:";
            // 
            // HelpOnRemove
            // 
            HelpOnRemove.Image = Resources2.Help;
            HelpOnRemove.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            HelpOnRemove.Location = new System.Drawing.Point(101, 162);
            HelpOnRemove.Name = "HelpOnRemove";
            HelpOnRemove.Size = new System.Drawing.Size(20, 20);
            HelpOnRemove.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            HelpOnRemove.TabIndex = 19;
            HelpOnRemove.TabStop = false;
            // 
            // ListBox1
            // 
            ListBox1.FormattingEnabled = true;
            ListBox1.HorizontalScrollbar = true;
            ListBox1.Location = new System.Drawing.Point(6, 19);
            ListBox1.Name = "ListBox1";
            ListBox1.Size = new System.Drawing.Size(238, 134);
            ListBox1.TabIndex = 2;
            // 
            // PictureBox2
            // 
            PictureBox2.Anchor = ((System.Windows.Forms.AnchorStyles)((System.Windows.Forms.AnchorStyles.Bottom | System.Windows.Forms.AnchorStyles.Left)));
            PictureBox2.Image = Resources2.LoadImage34();
            PictureBox2.ImeMode = System.Windows.Forms.ImeMode.NoControl;
            PictureBox2.Location = new System.Drawing.Point(12, 442);
            PictureBox2.Name = "PictureBox2";
            PictureBox2.Size = new System.Drawing.Size(97, 46);
            PictureBox2.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom;
            PictureBox2.TabIndex = 69;
            PictureBox2.TabStop = false;
            // 
            // frmDocCreate
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            ClientSize = new System.Drawing.Size(704, 500);
            Controls.Add(PictureBox2);
            Controls.Add(GroupBox6);
            Controls.Add(GroupBox8);
            Controls.Add(MsgText);
            Controls.Add(GroupBox7);
            Controls.Add(GroupBox5);
            Controls.Add(GroupBox3);
            Controls.Add(Button_Close_TaskPane);
            Controls.Add(GroupBox2);
            Controls.Add(GroupBox1);
            Controls.Add(Button_Continue_Settings);
            Icon = ((System.Drawing.Icon)resources.GetObject("$this.Icon"));
            Name = "frmDocCreate";
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "Create Empty Document";
            TopMost = true;
            GroupBox8.ResumeLayout(false);
            GroupBox8.PerformLayout();
            GroupBox7.ResumeLayout(false);
            GroupBox7.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(HelpOnImages)).EndInit();
            GroupBox5.ResumeLayout(false);
            GroupBox5.PerformLayout();
            GroupBox3.ResumeLayout(false);
            GroupBox3.PerformLayout();
            GroupBox2.ResumeLayout(false);
            GroupBox2.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(HelpOnLayout)).EndInit();
            GroupBox4.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(PictureBox3)).EndInit();
            GroupBox1.ResumeLayout(false);
            GroupBox1.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)(HelpOnTopics)).EndInit();
            GroupBox6.ResumeLayout(false);
            ((System.ComponentModel.ISupportInitialize)(HelpOnRemove)).EndInit();
            ((System.ComponentModel.ISupportInitialize)(PictureBox2)).EndInit();
            ResumeLayout(false);
            PerformLayout();
        }

        /// <summary>
        /// Plain property: group boxes, labels, text boxes without events and picture boxes without
        /// clicks only store and return their field.
        /// </summary>
        internal virtual GroupBox GroupBox8
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox8;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox8 = value;
            }
        }

        /// <summary>
        /// The setter moves ButtonTIF_CheckedChanged from the previous control to the new one.
        /// </summary>
        internal virtual RadioButton ButtonTIF
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ButtonTIF;
            }
            // Synchronized locks on the form instance, so two threads cannot swap this handler at
            // the same time.
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                // A newly built delegate still removes the earlier subscription, because delegates
                // compare equal by target and method.
                EventHandler handler = new EventHandler(ButtonTIF_CheckedChanged);
                RadioButton buttonTIF = _ButtonTIF;
                // The null check covers the first assignment, when no old control exists yet.
                if (buttonTIF != null)
                {
                    buttonTIF.CheckedChanged -= handler;
                }
                _ButtonTIF = value;
                buttonTIF = _ButtonTIF;
                // Assigning null only detaches; nothing is attached to a null control.
                if (buttonTIF != null)
                {
                    buttonTIF.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires ButtonPNG_CheckedChanged with the same detach-then-attach steps.
        /// </summary>
        internal virtual RadioButton ButtonPNG
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ButtonPNG;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ButtonPNG_CheckedChanged);
                RadioButton buttonPNG = _ButtonPNG;
                if (buttonPNG != null)
                {
                    buttonPNG.CheckedChanged -= handler;
                }
                _ButtonPNG = value;
                buttonPNG = _ButtonPNG;
                if (buttonPNG != null)
                {
                    buttonPNG.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires ButtonJPG_CheckedChanged. The designer's Checked = true on this button already
        /// raises the handler during InitializeComponent.
        /// </summary>
        internal virtual RadioButton ButtonJPG
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ButtonJPG;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ButtonJPG_CheckedChanged);
                RadioButton buttonJPG = _ButtonJPG;
                if (buttonJPG != null)
                {
                    buttonJPG.CheckedChanged -= handler;
                }
                _ButtonJPG = value;
                buttonJPG = _ButtonJPG;
                if (buttonJPG != null)
                {
                    buttonJPG.CheckedChanged += handler;
                }
            }
        }

        internal virtual GroupBox GroupBox7
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox7;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox7 = value;
            }
        }

        /// <summary>
        /// Wires the help picture's Click to HelpOnImages_Click, which opens the image-options help
        /// window.
        /// </summary>
        internal virtual PictureBox HelpOnImages
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _HelpOnImages;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(HelpOnImages_Click);
                PictureBox helpOnImages = _HelpOnImages;
                if (helpOnImages != null)
                {
                    helpOnImages.Click -= handler;
                }
                _HelpOnImages = value;
                helpOnImages = _HelpOnImages;
                if (helpOnImages != null)
                {
                    helpOnImages.Click += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button300_CheckedChanged; the DPI handlers fire for the button being unchecked as
        /// well as the one being checked.
        /// </summary>
        internal virtual RadioButton Button300
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button300;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button300_CheckedChanged);
                RadioButton button = _Button300;
                if (button != null)
                {
                    button.CheckedChanged -= handler;
                }
                _Button300 = value;
                button = _Button300;
                if (button != null)
                {
                    button.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button220_CheckedChanged.
        /// </summary>
        internal virtual RadioButton Button220
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button220;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button220_CheckedChanged);
                RadioButton button = _Button220;
                if (button != null)
                {
                    button.CheckedChanged -= handler;
                }
                _Button220 = value;
                button = _Button220;
                if (button != null)
                {
                    button.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button150_CheckedChanged. The designer checks this button, so the handler runs
        /// during InitializeComponent.
        /// </summary>
        internal virtual RadioButton Button150
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button150;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button150_CheckedChanged);
                RadioButton button = _Button150;
                if (button != null)
                {
                    button.CheckedChanged -= handler;
                }
                _Button150 = value;
                button = _Button150;
                if (button != null)
                {
                    button.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button96_CheckedChanged.
        /// </summary>
        internal virtual RadioButton Button96
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button96;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button96_CheckedChanged);
                RadioButton button = _Button96;
                if (button != null)
                {
                    button.CheckedChanged -= handler;
                }
                _Button96 = value;
                button = _Button96;
                if (button != null)
                {
                    button.CheckedChanged += handler;
                }
            }
        }

        internal virtual GroupBox GroupBox5
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox5;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox5 = value;
            }
        }

        /// <summary>
        /// Wires Button_Orientation_Landscape_CheckedChanged.
        /// </summary>
        internal virtual RadioButton Button_Orientation_Landscape
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Orientation_Landscape;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Orientation_Landscape_CheckedChanged);
                RadioButton button_Orientation_Landscape = _Button_Orientation_Landscape;
                if (button_Orientation_Landscape != null)
                {
                    button_Orientation_Landscape.CheckedChanged -= handler;
                }
                _Button_Orientation_Landscape = value;
                button_Orientation_Landscape = _Button_Orientation_Landscape;
                if (button_Orientation_Landscape != null)
                {
                    button_Orientation_Landscape.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button_Orientation_Portrait_CheckedChanged, which runs during InitializeComponent
        /// because the designer checks portrait.
        /// </summary>
        internal virtual RadioButton Button_Orientation_Portrait
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Orientation_Portrait;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Orientation_Portrait_CheckedChanged);
                RadioButton button_Orientation_Portrait = _Button_Orientation_Portrait;
                if (button_Orientation_Portrait != null)
                {
                    button_Orientation_Portrait.CheckedChanged -= handler;
                }
                _Button_Orientation_Portrait = value;
                button_Orientation_Portrait = _Button_Orientation_Portrait;
                if (button_Orientation_Portrait != null)
                {
                    button_Orientation_Portrait.CheckedChanged += handler;
                }
            }
        }

        internal virtual GroupBox GroupBox3
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox3;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox3 = value;
            }
        }

        internal virtual Label Label1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Label1;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _Label1 = value;
            }
        }

        /// <summary>
        /// Wires TextBox_Doc_Subtitle_TextChanged. Load's assignment to Text raises it.
        /// </summary>
        internal virtual TextBox TextBox_Doc_Subtitle
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _TextBox_Doc_Subtitle;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(TextBox_Doc_Subtitle_TextChanged);
                TextBox textBox_Doc_Subtitle = _TextBox_Doc_Subtitle;
                if (textBox_Doc_Subtitle != null)
                {
                    textBox_Doc_Subtitle.TextChanged -= handler;
                }
                _TextBox_Doc_Subtitle = value;
                textBox_Doc_Subtitle = _TextBox_Doc_Subtitle;
                if (textBox_Doc_Subtitle != null)
                {
                    textBox_Doc_Subtitle.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires TextBox_Doc_Title_TextChanged. Load's assignment to Text raises it.
        /// </summary>
        internal virtual TextBox TextBox_Doc_Title
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _TextBox_Doc_Title;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(TextBox_Doc_Title_TextChanged);
                TextBox textBox_Doc_Title = _TextBox_Doc_Title;
                if (textBox_Doc_Title != null)
                {
                    textBox_Doc_Title.TextChanged -= handler;
                }
                _TextBox_Doc_Title = value;
                textBox_Doc_Title = _TextBox_Doc_Title;
                if (textBox_Doc_Title != null)
                {
                    textBox_Doc_Title.TextChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button_Close_TaskPane_Click, which closes the form without writing tags.
        /// </summary>
        internal virtual Button Button_Close_TaskPane
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Close_TaskPane;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Close_TaskPane_Click);
                Button button_Close_TaskPane = _Button_Close_TaskPane;
                if (button_Close_TaskPane != null)
                {
                    button_Close_TaskPane.Click -= handler;
                }
                _Button_Close_TaskPane = value;
                button_Close_TaskPane = _Button_Close_TaskPane;
                if (button_Close_TaskPane != null)
                {
                    button_Close_TaskPane.Click += handler;
                }
            }
        }

        internal virtual GroupBox GroupBox2
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox2;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox2 = value;
            }
        }

        /// <summary>
        /// Wires ChkBoxPresenter_CheckedChanged. Load's Checked assignments raise it only when the
        /// value actually changes.
        /// </summary>
        internal virtual CheckBox ChkBoxPresenter
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ChkBoxPresenter;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ChkBoxPresenter_CheckedChanged);
                CheckBox chkBoxPresenter = _ChkBoxPresenter;
                if (chkBoxPresenter != null)
                {
                    chkBoxPresenter.CheckedChanged -= handler;
                }
                _ChkBoxPresenter = value;
                chkBoxPresenter = _ChkBoxPresenter;
                if (chkBoxPresenter != null)
                {
                    chkBoxPresenter.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires ChkBoxParticipant_CheckedChanged.
        /// </summary>
        internal virtual CheckBox ChkBoxParticipant
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ChkBoxParticipant;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ChkBoxParticipant_CheckedChanged);
                CheckBox chkBoxParticipant = _ChkBoxParticipant;
                if (chkBoxParticipant != null)
                {
                    chkBoxParticipant.CheckedChanged -= handler;
                }
                _ChkBoxParticipant = value;
                chkBoxParticipant = _ChkBoxParticipant;
                if (chkBoxParticipant != null)
                {
                    chkBoxParticipant.CheckedChanged += handler;
                }
            }
        }

        internal virtual Label MsgText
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

        /// <summary>
        /// Wires ChkBoxHideNotes_CheckedChanged.
        /// </summary>
        internal virtual CheckBox ChkBoxHideNotes
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ChkBoxHideNotes;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ChkBoxHideNotes_CheckedChanged);
                CheckBox chkBoxHideNotes = _ChkBoxHideNotes;
                if (chkBoxHideNotes != null)
                {
                    chkBoxHideNotes.CheckedChanged -= handler;
                }
                _ChkBoxHideNotes = value;
                chkBoxHideNotes = _ChkBoxHideNotes;
                if (chkBoxHideNotes != null)
                {
                    chkBoxHideNotes.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires ChkBoxHideCapture_CheckedChanged.
        /// </summary>
        internal virtual CheckBox ChkBoxHideCapture
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ChkBoxHideCapture;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ChkBoxHideCapture_CheckedChanged);
                CheckBox chkBoxHideCapture = _ChkBoxHideCapture;
                if (chkBoxHideCapture != null)
                {
                    chkBoxHideCapture.CheckedChanged -= handler;
                }
                _ChkBoxHideCapture = value;
                chkBoxHideCapture = _ChkBoxHideCapture;
                if (chkBoxHideCapture != null)
                {
                    chkBoxHideCapture.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button_Remove_Selective_Click.
        /// </summary>
        internal virtual Button Button_Remove_Selective
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Remove_Selective;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Remove_Selective_Click);
                Button button_Remove_Selective = _Button_Remove_Selective;
                if (button_Remove_Selective != null)
                {
                    button_Remove_Selective.Click -= handler;
                }
                _Button_Remove_Selective = value;
                button_Remove_Selective = _Button_Remove_Selective;
                if (button_Remove_Selective != null)
                {
                    button_Remove_Selective.Click += handler;
                }
            }
        }

        /// <summary>
        /// Wires ChkBoxHideSlide_CheckedChanged.
        /// </summary>
        internal virtual CheckBox ChkBoxHideSlide
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ChkBoxHideSlide;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ChkBoxHideSlide_CheckedChanged);
                CheckBox chkBoxHideSlide = _ChkBoxHideSlide;
                if (chkBoxHideSlide != null)
                {
                    chkBoxHideSlide.CheckedChanged -= handler;
                }
                _ChkBoxHideSlide = value;
                chkBoxHideSlide = _ChkBoxHideSlide;
                if (chkBoxHideSlide != null)
                {
                    chkBoxHideSlide.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button_Add_Selective_Click.
        /// </summary>
        internal virtual Button Button_Add_Selective
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Add_Selective;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Add_Selective_Click);
                Button button_Add_Selective = _Button_Add_Selective;
                if (button_Add_Selective != null)
                {
                    button_Add_Selective.Click -= handler;
                }
                _Button_Add_Selective = value;
                button_Add_Selective = _Button_Add_Selective;
                if (button_Add_Selective != null)
                {
                    button_Add_Selective.Click += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button_Lay_Selective_CheckedChanged.
        /// </summary>
        internal virtual RadioButton Button_Lay_Selective
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Lay_Selective;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Lay_Selective_CheckedChanged);
                RadioButton button_Lay_Selective = _Button_Lay_Selective;
                if (button_Lay_Selective != null)
                {
                    button_Lay_Selective.CheckedChanged -= handler;
                }
                _Button_Lay_Selective = value;
                button_Lay_Selective = _Button_Lay_Selective;
                if (button_Lay_Selective != null)
                {
                    button_Lay_Selective.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button_Change_Default_Click.
        /// </summary>
        internal virtual Button Button_Change_Default
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Change_Default;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Change_Default_Click);
                Button button_Change_Default = _Button_Change_Default;
                if (button_Change_Default != null)
                {
                    button_Change_Default.Click -= handler;
                }
                _Button_Change_Default = value;
                button_Change_Default = _Button_Change_Default;
                if (button_Change_Default != null)
                {
                    button_Change_Default.Click += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button_Lay_Default_CheckedChanged, raised when the designer checks this radio and
        /// again whenever the selective radio takes over.
        /// </summary>
        internal virtual RadioButton Button_Lay_Default
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Lay_Default;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Lay_Default_CheckedChanged);
                RadioButton button_Lay_Default = _Button_Lay_Default;
                if (button_Lay_Default != null)
                {
                    button_Lay_Default.CheckedChanged -= handler;
                }
                _Button_Lay_Default = value;
                button_Lay_Default = _Button_Lay_Default;
                if (button_Lay_Default != null)
                {
                    button_Lay_Default.CheckedChanged += handler;
                }
            }
        }

        internal virtual TextBox TextBox_Selective_Slides
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _TextBox_Selective_Slides;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _TextBox_Selective_Slides = value;
            }
        }

        internal virtual GroupBox GroupBox1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox1;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox1 = value;
            }
        }

        /// <summary>
        /// Wires Button_TOC_Markers_Click.
        /// </summary>
        internal virtual Button Button_TOC_Markers
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_TOC_Markers;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_TOC_Markers_Click);
                Button button_TOC_Markers = _Button_TOC_Markers;
                if (button_TOC_Markers != null)
                {
                    button_TOC_Markers.Click -= handler;
                }
                _Button_TOC_Markers = value;
                button_TOC_Markers = _Button_TOC_Markers;
                if (button_TOC_Markers != null)
                {
                    button_TOC_Markers.Click += handler;
                }
            }
        }

        /// <summary>
        /// Wires HelpOnTopics_Click.
        /// </summary>
        internal virtual PictureBox HelpOnTopics
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _HelpOnTopics;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(HelpOnTopics_Click);
                PictureBox helpOnTopics = _HelpOnTopics;
                if (helpOnTopics != null)
                {
                    helpOnTopics.Click -= handler;
                }
                _HelpOnTopics = value;
                helpOnTopics = _HelpOnTopics;
                if (helpOnTopics != null)
                {
                    helpOnTopics.Click += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button_Org_Selledor_CheckedChanged.
        /// </summary>
        internal virtual RadioButton Button_Org_Selledor
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Org_Selledor;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Org_Selledor_CheckedChanged);
                RadioButton button_Org_Selledor = _Button_Org_Selledor;
                if (button_Org_Selledor != null)
                {
                    button_Org_Selledor.CheckedChanged -= handler;
                }
                _Button_Org_Selledor = value;
                button_Org_Selledor = _Button_Org_Selledor;
                if (button_Org_Selledor != null)
                {
                    button_Org_Selledor.CheckedChanged += handler;
                }
            }
        }

        /// <summary>
        /// Wires Button_Continue_Settings_Click, the only path that writes tags and saves the
        /// presentation.
        /// </summary>
        internal virtual Button Button_Continue_Settings
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Button_Continue_Settings;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(Button_Continue_Settings_Click);
                Button button_Continue_Settings = _Button_Continue_Settings;
                if (button_Continue_Settings != null)
                {
                    button_Continue_Settings.Click -= handler;
                }
                _Button_Continue_Settings = value;
                button_Continue_Settings = _Button_Continue_Settings;
                if (button_Continue_Settings != null)
                {
                    button_Continue_Settings.Click += handler;
                }
            }
        }

        /// <summary>
        /// Wires ChkBoxCoverPage_CheckedChanged. It runs during InitializeComponent because the
        /// designer checks the box.
        /// </summary>
        internal virtual CheckBox ChkBoxCoverPage
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ChkBoxCoverPage;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ChkBoxCoverPage_CheckedChanged);
                CheckBox chkBoxCoverPage = _ChkBoxCoverPage;
                if (chkBoxCoverPage != null)
                {
                    chkBoxCoverPage.CheckedChanged -= handler;
                }
                _ChkBoxCoverPage = value;
                chkBoxCoverPage = _ChkBoxCoverPage;
                if (chkBoxCoverPage != null)
                {
                    chkBoxCoverPage.CheckedChanged += handler;
                }
            }
        }

        internal virtual TextBox TextBox_SelectiveLayout
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _TextBox_SelectiveLayout;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _TextBox_SelectiveLayout = value;
            }
        }

        internal virtual Label Label5
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Label5;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _Label5 = value;
            }
        }

        internal virtual Label Label4
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Label4;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _Label4 = value;
            }
        }

        internal virtual TextBox TextBox_DefaultLayout
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _TextBox_DefaultLayout;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _TextBox_DefaultLayout = value;
            }
        }

        internal virtual Label Label2
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Label2;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _Label2 = value;
            }
        }

        internal virtual GroupBox GroupBox6
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox6;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox6 = value;
            }
        }

        internal virtual ListBox ListBox1
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ListBox1;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _ListBox1 = value;
            }
        }

        /// <summary>
        /// Wires HelpOnRemove_Click.
        /// </summary>
        internal virtual PictureBox HelpOnRemove
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _HelpOnRemove;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(HelpOnRemove_Click);
                PictureBox helpOnRemove = _HelpOnRemove;
                if (helpOnRemove != null)
                {
                    helpOnRemove.Click -= handler;
                }
                _HelpOnRemove = value;
                helpOnRemove = _HelpOnRemove;
                if (helpOnRemove != null)
                {
                    helpOnRemove.Click += handler;
                }
            }
        }

        /// <summary>
        /// Wires ChkBoxTime_CheckedChanged.
        /// </summary>
        internal virtual CheckBox ChkBoxTime
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ChkBoxTime;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ChkBoxTime_CheckedChanged);
                CheckBox chkBoxTime = _ChkBoxTime;
                if (chkBoxTime != null)
                {
                    chkBoxTime.CheckedChanged -= handler;
                }
                _ChkBoxTime = value;
                chkBoxTime = _ChkBoxTime;
                if (chkBoxTime != null)
                {
                    chkBoxTime.CheckedChanged += handler;
                }
            }
        }

        internal virtual PictureBox PictureBox2
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _PictureBox2;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _PictureBox2 = value;
            }
        }

        /// <summary>
        /// Wires ChkBoxProducer_CheckedChanged.
        /// </summary>
        internal virtual CheckBox ChkBoxProducer
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ChkBoxProducer;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ChkBoxProducer_CheckedChanged);
                CheckBox chkBoxProducer = _ChkBoxProducer;
                if (chkBoxProducer != null)
                {
                    chkBoxProducer.CheckedChanged -= handler;
                }
                _ChkBoxProducer = value;
                chkBoxProducer = _ChkBoxProducer;
                if (chkBoxProducer != null)
                {
                    chkBoxProducer.CheckedChanged += handler;
                }
            }
        }

        internal virtual GroupBox GroupBox4
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _GroupBox4;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _GroupBox4 = value;
            }
        }

        internal virtual PictureBox PictureBox3
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _PictureBox3;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _PictureBox3 = value;
            }
        }

        /// <summary>
        /// Wires ListBox2_SelectedIndexChanged. Load and the layout radio handlers set
        /// SelectedIndex, which raises it.
        /// </summary>
        internal virtual ListBox ListBox2
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _ListBox2;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(ListBox2_SelectedIndexChanged);
                ListBox listBox = _ListBox2;
                if (listBox != null)
                {
                    listBox.SelectedIndexChanged -= handler;
                }
                _ListBox2 = value;
                listBox = _ListBox2;
                if (listBox != null)
                {
                    listBox.SelectedIndexChanged += handler;
                }
            }
        }

        internal virtual Label Label3
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _Label3;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                _Label3 = value;
            }
        }

        /// <summary>
        /// Wires HelpOnLayout_Click.
        /// </summary>
        internal virtual PictureBox HelpOnLayout
        {
            [MethodImpl(MethodImplOptions.NoInlining)]
            get
            {
                return _HelpOnLayout;
            }
            [MethodImpl(MethodImplOptions.NoInlining | MethodImplOptions.Synchronized)]
            set
            {
                EventHandler handler = new EventHandler(HelpOnLayout_Click);
                PictureBox helpOnLayout = _HelpOnLayout;
                if (helpOnLayout != null)
                {
                    helpOnLayout.Click -= handler;
                }
                _HelpOnLayout = value;
                helpOnLayout = _HelpOnLayout;
                if (helpOnLayout != null)
                {
                    helpOnLayout.Click += handler;
                }
            }
        }

        /// <summary>
        /// Runs when the form loads. It attaches to the running PowerPoint, builds the three layout
        /// tables, and then fills the controls and ListBox1 from saved tags or from defaults. Any
        /// exception, such as no PowerPoint instance running, no open presentation or a
        /// presentation without slides, is shown as a warning, and the form stays open with
        /// whatever was filled so far.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void frmDocCreate_Load(object sender, EventArgs e)
        {
            try
            {
                isLoading = true;
                // Assigning null to a Label's Text leaves it empty.
                MsgText.Text = null;
                MsgText.ForeColor = Color.Blue;
                // GetActiveObject throws when no PowerPoint instance is registered as running,
                // which ends up in the catch below.
                PPTapp = (PPT.Application)Marshal.GetActiveObject("PowerPoint.Application");
                pptSource = PPTapp.ActivePresentation;
                // The names must exist before anything here looks them up, and ListBox2 must hold
                // its 18 rows before SelectedIndex is set below.
                LoadLayoutNames();
                FillLayoutList();
                LoadLayoutXml();
                // -1 means no layout conversion is in progress.
                layoutIndex = -1;
                // Slides are numbered from 1, so Slides[1] is the first slide. A DocCreate tag
                // equal to "DocCreate" is the marker Proceed writes, and it selects the
                // saved-settings branch.
                string docCreateTag = pptSource.Slides[1].Tags["DocCreate"];
                if (Operators.CompareString(docCreateTag, "DocCreate", false) == 0)
                {
                    // Tags are read into the fixed slots. Slot 13 takes DocDelivery and slot 14
                    // takes DocProducer, matching the row order below, where delivery is listed
                    // before producer.
                    settings[0] = pptSource.Slides[1].Tags["DocTitle"];
                    settings[1] = pptSource.Slides[1].Tags["DocSubtitle"];
                    settings[2] = pptSource.Slides[1].Tags["DocCoverPage"];
                    settings[3] = pptSource.Slides[1].Tags["DocOrientation"];
                    settings[4] = pptSource.Slides[1].Tags["DocOrgStyle"];
                    settings[5] = pptSource.Slides[1].Tags["DocDefaultLayout"];
                    settings[6] = pptSource.Slides[1].Tags["DocHideSlide"];
                    settings[7] = pptSource.Slides[1].Tags["DocHideNotes"];
                    settings[8] = pptSource.Slides[1].Tags["DocHideCapture"];
                    settings[9] = pptSource.Slides[1].Tags["DocImageDPI"];
                    settings[10] = pptSource.Slides[1].Tags["DocImageType"];
                    settings[11] = pptSource.Slides[1].Tags["DocPresenter"];
                    settings[12] = pptSource.Slides[1].Tags["DocParticipant"];
                    settings[14] = pptSource.Slides[1].Tags["DocProducer"];
                    settings[13] = pptSource.Slides[1].Tags["DocDelivery"];
                    // Each option goes to its control and is then appended as the next ListBox1
                    // row, so that row n describes settings[n].
                    TextBox_Doc_Title.Text = settings[0];
                    ListBox1.Items.Add(Resources2.Text16() + ": " + TextBox_Doc_Title.Text);
                    TextBox_Doc_Subtitle.Text = settings[1];
                    ListBox1.Items.Add(Resources2.Text15() + ": " + TextBox_Doc_Subtitle.Text);
                    // Checkbox tags hold the string returned by StringResource1952 when checked.
                    // Any other value unchecks the box.
                    if (Operators.CompareString(settings[2], Resources2.StringResource1952(), false) == 0)
                    {
                        ChkBoxCoverPage.Checked = true;
                    }
                    else
                    {
                        ChkBoxCoverPage.Checked = false;
                    }
                    // The row shows the raw tag value, whatever it is.
                    ListBox1.Items.Add("Create Cover Page" + ": " + settings[2]);
                    // An empty orientation tag counts as portrait.
                    if (Operators.CompareString(settings[3], "", false) == 0)
                    {
                        settings[3] = "Portrait";
                    }
                    if (Operators.CompareString(settings[3], "Portrait", false) == 0)
                    {
                        Button_Orientation_Portrait.Checked = true;
                        ListBox1.Items.Add(Resources2.Text45() + ": " + Resources2.StringResource1538());
                    }
                    else if (Operators.CompareString(settings[3], "Landscape", false) == 0)
                    {
                        Button_Orientation_Landscape.Checked = true;
                        ListBox1.Items.Add(Resources2.Text45() + ": " + Resources2.StringResource1422());
                    }
                    // The TOC radio is checked regardless of the DocOrgStyle tag.
                    Button_Org_Selledor.Checked = true;
                    ListBox1.Items.Add(Resources2.Text44() + ": " + Button_Org_Selledor.Text);
                    int layoutNumber;
                    // The layout tag holds a layout name. Its position in layoutNames plus one is
                    // the list position; a name not found there selects the first layout. For
                    // example, "Mesa Blue" selects "Slide Layout # 5".
                    if (Array.IndexOf(layoutNames, settings[5]) < 0)
                    {
                        layoutNumber = 1;
                    }
                    else
                    {
                        layoutNumber = Array.IndexOf(layoutNames, settings[5]) + 1;
                    }
                    // The text box, the ListBox2 selection and row 5 all show the 1-based layout
                    // number.
                    TextBox_DefaultLayout.Text = layoutNumber.ToString();
                    // Setting SelectedIndex raises ListBox2's SelectedIndexChanged handler.
                    ListBox2.SelectedIndex = layoutNumber - 1;
                    ListBox1.Items.Add(Resources2.Text32() + ": " + layoutNumber);
                    if (Operators.CompareString(settings[6], Resources2.StringResource1952(), false) == 0)
                    {
                        ChkBoxHideSlide.Checked = true;
                    }
                    else
                    {
                        ChkBoxHideSlide.Checked = false;
                    }
                    ListBox1.Items.Add(Resources2.Text27() + ": " + settings[6]);
                    if (Operators.CompareString(settings[7], Resources2.StringResource1952(), false) == 0)
                    {
                        ChkBoxHideNotes.Checked = true;
                    }
                    else
                    {
                        ChkBoxHideNotes.Checked = false;
                    }
                    ListBox1.Items.Add(Resources2.Text26() + ": " + settings[7]);
                    if (Operators.CompareString(settings[8], Resources2.StringResource1952(), false) == 0)
                    {
                        ChkBoxHideCapture.Checked = true;
                    }
                    else
                    {
                        ChkBoxHideCapture.Checked = false;
                    }
                    ListBox1.Items.Add(Resources2.Text25() + ": " + settings[8]);
                    // DPI text is matched by substring, testing 300, then 150, then 220. Anything
                    // else, including an empty tag, selects 96; for example, "150 DPI" checks
                    // Button150.
                    if (settings[9].Contains("300"))
                    {
                        Button300.Checked = true;
                    }
                    else if (settings[9].Contains("150"))
                    {
                        Button150.Checked = true;
                    }
                    else if (settings[9].Contains("220"))
                    {
                        Button220.Checked = true;
                    }
                    else
                    {
                        Button96.Checked = true;
                    }
                    ListBox1.Items.Add(Resources2.Text55() + ": " + settings[9]);
                    // Image type needs an exact "TIF" or "PNG"; any other value falls back to JPG.
                    if (Operators.CompareString(settings[10], "TIF", false) == 0)
                    {
                        ButtonTIF.Checked = true;
                    }
                    else if (Operators.CompareString(settings[10], "PNG", false) == 0)
                    {
                        ButtonPNG.Checked = true;
                    }
                    else
                    {
                        ButtonJPG.Checked = true;
                    }
                    ListBox1.Items.Add(Resources2.Text23() + ": " + settings[10]);
                    // These four options are normalised. An unchecked string or an empty tag
                    // unchecks the box and stores the StringResource1404 value. Any other value
                    // checks the box and is stored back as the StringResource1952 value, so a tag
                    // of "x" loads as checked.
                    if (Operators.CompareString(settings[11], Resources2.StringResource1404(), false) == 0 | Operators.CompareString(settings[11], "", false) == 0)
                    {
                        ChkBoxPresenter.Checked = false;
                        settings[11] = Resources2.StringResource1404();
                    }
                    else
                    {
                        ChkBoxPresenter.Checked = true;
                        settings[11] = Resources2.StringResource1952();
                    }
                    ListBox1.Items.Add(Resources2.Text51() + ": " + settings[11]);
                    if (Operators.CompareString(settings[12], Resources2.StringResource1404(), false) == 0 | Operators.CompareString(settings[12], "", false) == 0)
                    {
                        ChkBoxParticipant.Checked = false;
                        settings[12] = Resources2.StringResource1404();
                    }
                    else
                    {
                        ChkBoxParticipant.Checked = true;
                        settings[12] = Resources2.StringResource1952();
                    }
                    ListBox1.Items.Add(Resources2.Text47() + ": " + settings[12]);
                    if (Operators.CompareString(settings[13], Resources2.StringResource1404(), false) == 0 | Operators.CompareString(settings[13], "", false) == 0)
                    {
                        ChkBoxTime.Checked = false;
                        settings[13] = Resources2.StringResource1404();
                    }
                    else
                    {
                        ChkBoxTime.Checked = true;
                        settings[13] = Resources2.StringResource1952();
                    }
                    ListBox1.Items.Add(Resources2.Text52() + ": " + settings[13]);
                    if (Operators.CompareString(settings[14], Resources2.StringResource1404(), false) == 0 | Operators.CompareString(settings[14], "", false) == 0)
                    {
                        ChkBoxProducer.Checked = false;
                        settings[14] = Resources2.StringResource1404();
                    }
                    else
                    {
                        ChkBoxProducer.Checked = true;
                        settings[14] = Resources2.StringResource1952();
                    }
                    ListBox1.Items.Add(Resources2.Text53() + ": " + settings[14]);
                    // CompareString treats null and empty as equal, so a missing count tag gives
                    // zero selective rows.
                    if (Operators.CompareString(pptSource.Slides[1].Tags["DocExpectedSelectivePages"], null, false) == 0)
                    {
                        selectiveCount = 0;
                    }
                    else
                    {
                        // A count that is not numeric throws here, and the rest of the load is
                        // skipped in favour of the catch.
                        selectiveCount = Conversions.ToInteger(pptSource.Slides[1].Tags["DocExpectedSelectivePages"]);
                    }
                    if (selectiveCount > 0)
                    {
                        // Entry n is stored in tag SelectiveLayoutLookup n and goes to slot and
                        // row 14 + n, so the first entry lands at 15. After a reload, these rows
                        // show the stored text, which ends in the layout name rather than the
                        // number Add displayed.
                        for (loopIndex = 1; loopIndex <= selectiveCount; loopIndex++)
                        {
                            settings[14 + loopIndex] = pptSource.Slides[1].Tags["SelectiveLayoutLookup" + loopIndex];
                            ListBox1.Items.Add(settings[14 + loopIndex]);
                        }
                    }
                }
                else
                {
                    // Without saved settings, a non-empty DocTitle tag supplies the title and, if
                    // present, the subtitle. Otherwise the first slide's placeholders supply them.
                    if (Operators.CompareString(pptSource.Slides[1].Tags["DocTitle"], "", false) != 0)
                    {
                        TextBox_Doc_Title.Text = pptSource.Slides[1].Tags["DocTitle"];
                        settings[0] = TextBox_Doc_Title.Text;
                        if (Operators.CompareString(pptSource.Slides[1].Tags["DocSubtitle"], "", false) != 0)
                        {
                            TextBox_Doc_Subtitle.Text = pptSource.Slides[1].Tags["DocSubtitle"];
                            settings[1] = TextBox_Doc_Subtitle.Text;
                        }
                    }
                    else
                    {
                        // Title, centre-title and vertical-title placeholders that hold text set
                        // the title, and a later match overwrites an earlier one. Subtitle
                        // placeholders do the same for the subtitle.
                        foreach (PPT.Shape shape in pptSource.Slides[1].Shapes)
                        {
                            if (shape.Type == Office.MsoShapeType.msoPlaceholder)
                            {
                                PPT.PpPlaceholderType ppPlaceholderType = shape.PlaceholderFormat.Type;
                                if (ppPlaceholderType == PPT.PpPlaceholderType.ppPlaceholderTitle || ppPlaceholderType == PPT.PpPlaceholderType.ppPlaceholderCenterTitle || ppPlaceholderType == PPT.PpPlaceholderType.ppPlaceholderVerticalTitle)
                                {
                                    // A title placeholder without text is skipped, so the title
                                    // box keeps its previous value.
                                    if (shape.HasTextFrame != Office.MsoTriState.msoTrue || shape.TextFrame.HasText != Office.MsoTriState.msoTrue)
                                    {
                                        continue;
                                    }
                                    TextBox_Doc_Title.Text = shape.TextFrame.TextRange.Text;
                                    settings[0] = TextBox_Doc_Title.Text;
                                }
                                else if (ppPlaceholderType == PPT.PpPlaceholderType.ppPlaceholderSubtitle)
                                {
                                    if (shape.HasTextFrame == Office.MsoTriState.msoTrue)
                                    {
                                        if (shape.TextFrame.HasText == Office.MsoTriState.msoTrue)
                                        {
                                            TextBox_Doc_Subtitle.Text = shape.TextFrame.TextRange.Text;
                                            settings[1] = TextBox_Doc_Subtitle.Text;
                                        }
                                        else
                                        {
                                            // An empty subtitle placeholder takes whatever the
                                            // subtitle box already holds.
                                            settings[1] = TextBox_Doc_Subtitle.Text;
                                        }
                                    }
                                }
                            }
                        }
                    }
                    // Rows 0 and 1 are the title and subtitle, as in the saved-settings branch.
                    ListBox1.Items.Add(Resources2.Text16() + ": " + settings[0]);
                    ListBox1.Items.Add(Resources2.Text15() + ": " + settings[1]);
                    // With the designer default, the cover page is checked, so slot 2 gets the
                    // StringResource1952 value.
                    if (!ChkBoxCoverPage.Checked)
                    {
                        settings[2] = Resources2.StringResource1404();
                    }
                    else
                    {
                        settings[2] = Resources2.StringResource1952();
                    }
                    ListBox1.Items.Add("Create Cover Page" + ": " + settings[2]);
                    // Orientation comes from the radios. "Save" is stored only when neither radio
                    // is checked.
                    if (Button_Orientation_Portrait.Checked)
                    {
                        settings[3] = "Portrait";
                        ListBox1.Items.Add(Resources2.Text45() + ": " + Resources2.StringResource1538());
                    }
                    else if (Button_Orientation_Landscape.Checked)
                    {
                        settings[3] = "Landscape";
                        ListBox1.Items.Add(Resources2.Text45() + ": " + Resources2.StringResource1422());
                    }
                    else
                    {
                        settings[3] = "Save";
                        ListBox1.Items.Add(Resources2.Text45() + ": " + Resources2.StringResource1478());
                    }
                    // The first slide that carries any of the three TOC tags checks the
                    // organisation radio and ends the scan; slot 4 is "1" either way.
                    for (loopIndex = 1; loopIndex <= pptSource.Slides.Count; loopIndex++)
                    {
                        if (Operators.CompareString(pptSource.Slides[loopIndex].Tags["DocTOCRange"], "", false) != 0)
                        {
                            Button_Org_Selledor.Checked = true;
                            break;
                        }
                        if (Operators.CompareString(pptSource.Slides[loopIndex].Tags["DocCTRNum"], "", false) != 0)
                        {
                            Button_Org_Selledor.Checked = true;
                            break;
                        }
                        if (Operators.CompareString(pptSource.Slides[loopIndex].Tags["DocCTRTxt"], "", false) != 0)
                        {
                            Button_Org_Selledor.Checked = true;
                            break;
                        }
                    }
                    settings[4] = "1";
                    ListBox1.Items.Add(Resources2.Text44() + ": " + Button_Org_Selledor.Text);
                    // Defaults: the default-layout radio, the first layout name in slot 5 and the
                    // first ListBox2 row, shown as number 1 in row 5.
                    Button_Lay_Default.Checked = true;
                    settings[5] = layoutNames[0];
                    ListBox2.SelectedIndex = 0;
                    ListBox1.Items.Add(Resources2.Text32() + ": " + 1);
                    // The three hide options start as the StringResource1404 value.
                    settings[6] = Resources2.StringResource1404();
                    ListBox1.Items.Add(Resources2.Text27() + ": " + settings[6]);
                    settings[7] = Resources2.StringResource1404();
                    ListBox1.Items.Add(Resources2.Text26() + ": " + settings[7]);
                    settings[8] = Resources2.StringResource1404();
                    ListBox1.Items.Add(Resources2.Text25() + ": " + settings[8]);
                    // DPI and image type take the checked button's caption, for example "150 DPI"
                    // and "JPG" with the designer defaults. The saved-settings branch later reads
                    // these captions back.
                    if (Button96.Checked)
                    {
                        settings[9] = Button96.Text;
                    }
                    else if (Button150.Checked)
                    {
                        settings[9] = Button150.Text;
                    }
                    else if (Button220.Checked)
                    {
                        settings[9] = Button220.Text;
                    }
                    else
                    {
                        settings[9] = Button300.Text;
                    }
                    ListBox1.Items.Add(Resources2.Text55() + ": " + settings[9]);
                    if (ButtonJPG.Checked)
                    {
                        settings[10] = ButtonJPG.Text;
                    }
                    else if (ButtonPNG.Checked)
                    {
                        settings[10] = ButtonPNG.Text;
                    }
                    else
                    {
                        settings[10] = ButtonTIF.Text;
                    }
                    ListBox1.Items.Add(Resources2.Text23() + ": " + settings[10]);
                    // The presenter, participant, delivery and producer options start as the
                    // StringResource1404 value.
                    settings[11] = Resources2.StringResource1404();
                    ListBox1.Items.Add(Resources2.Text51() + ": " + settings[11]);
                    settings[12] = Resources2.StringResource1404();
                    ListBox1.Items.Add(Resources2.Text47() + ": " + settings[12]);
                    settings[13] = Resources2.StringResource1404();
                    ListBox1.Items.Add(Resources2.Text52() + ": " + settings[13]);
                    settings[14] = Resources2.StringResource1404();
                    ListBox1.Items.Add(Resources2.Text53() + ": " + settings[14]);
                }
                // The flag is cleared and no layout conversion is left pending.
                isLoading = false;
                layoutIndex = -1;
            }
            catch (Exception ex)
            {
                // The VB error state is set and cleared around the message, which includes the
                // exception text.
                ProjectData.SetProjectError(ex);
                Information.Err().Clear();
                MessageBox.Show("Warning... : " + ex.Message, Resources2.StringResource896(), MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Fills the 18 layout names. Tags store these exact strings, so renaming one makes Load's
        /// Array.IndexOf miss tags saved under the old name and fall back to layout 1.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void LoadLayoutNames()
        {
            // Proceed's fallback for an empty default layout uses the same text as entry 0.
            layoutNames[0] = "Selledor (default)";
            layoutNames[1] = "O'Reilly";
            layoutNames[2] = "Camp";
            layoutNames[3] = "Current";
            layoutNames[4] = "Mesa Blue";
            layoutNames[5] = "Mesa Brown";
            layoutNames[6] = "Mesa Green";
            layoutNames[7] = "Dorothy Red";
            layoutNames[8] = "Dorothy Purple";
            layoutNames[9] = "Smokey";
            layoutNames[10] = "Curtis Yellow";
            layoutNames[11] = "Curtis Green";
            layoutNames[12] = "Dartmouth Blue";
            layoutNames[13] = "Dartmouth Orange";
            layoutNames[14] = "Wendy's Purple";
            layoutNames[15] = "Delivery Humble";
            layoutNames[16] = "Dilly Dog";
            layoutNames[17] = "Dilly Dork";
        }

        /// <summary>
        /// Adds "Slide Layout # 1" through "# 18". The do-while runs for row 0 to 17, giving as
        /// many rows as layoutNames has entries, so row n-1 pairs with name n-1.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void FillLayoutList()
        {
            int row = 0;
            do
            {
                ListBox2.Items.Add("Slide Layout # " + Conversions.ToString(row + 1));
                row++;
            }
            while (row <= 17);
        }

        /// <summary>
        /// Stores one XML document string per layout index, each with an id, a front element and a
        /// back element.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void LoadLayoutXml()
        {
            layoutXml[0] = "<?xml version=\"1.0\"?><doc><layout><id>1</id><front>1f216a2b-9067-11e2-8213-408330314461.jpg</front><back>768f6da9-aebe-11e2-8f62-17b040314461.jpg</back></layout></doc>";
            layoutXml[1] = "<?xml version=\"1.0\"?><doc><layout><id>2</id><front>055e69c8-2baa-11e5-8950-408330314461.jpg</front><back>055e7c0e-2baa-11e5-8950-408330314461.jpg</back></layout></doc>";
            layoutXml[2] = "<?xml version=\"1.0\"?><doc><layout><id>3</id><front>3ccfbdeb-92ac-11e5-bd98-10ddb1ee5a68.jpg</front><back>3ccfdba9-92ac-11e5-bd98-10ddb1ee5a68.jpg</back></layout></doc>";
            layoutXml[3] = "<?xml version=\"1.0\"?><doc><layout><id>4</id><front>01892c64-8c5d-48e0-b7fa-637e637a3636.jpg</front><back>d735f4ee-ff45-451f-9f37-30e243dd1430.jpg</back></layout></doc>";
            layoutXml[4] = "<?xml version=\"1.0\"?><doc><layout><id>5</id><front>db136dab-43b6-4d82-ad34-619e6f9c0efc.jpg</front><back>80d7bdb0-c763-4046-ab4b-c1f75e747603.jpg</back></layout></doc>";
            layoutXml[5] = "<?xml version=\"1.0\"?><doc><layout><id>6</id><front>463a52c4-ee74-4a37-ae82-a407f8fd2cea.jpg</front><back>b5299859-3d09-49c3-baf0-f082548508c2.jpg</back></layout></doc>";
            layoutXml[6] = "<?xml version=\"1.0\"?><doc><layout><id>8</id><front>2c731883-2dbe-4ce7-a81b-59f83cfe5b61.jpg</front><back>c7f413d0-1c9b-4a96-98e9-bd8d0fb52601.jpg</back></layout></doc>";
            layoutXml[7] = "<?xml version=\"1.0\"?><doc><layout><id>8</id><front>2c731883-2dbe-4ce7-a81b-59f83cfe5b61.jpg</front><back>c7f413d0-1c9b-4a96-98e9-bd8d0fb52601.jpg</back></layout></doc>";
            layoutXml[8] = "<?xml version=\"1.0\"?><doc><layout><id>8</id><front>2c731883-2dbe-4ce7-a81b-59f83cfe5b61.jpg</front><back>c7f413d0-1c9b-4a96-98e9-bd8d0fb52601.jpg</back></layout></doc>";
            layoutXml[9] = "<?xml version=\"1.0\"?><doc><layout><id>8</id><front>2c731883-2dbe-4ce7-a81b-59f83cfe5b61.jpg</front><back>c7f413d0-1c9b-4a96-98e9-bd8d0fb52601.jpg</back></layout></doc>";
            layoutXml[10] = "<?xml version=\"1.0\"?><doc><layout><id>8</id><front>2c731883-2dbe-4ce7-a81b-59f83cfe5b61.jpg</front><back>c7f413d0-1c9b-4a96-98e9-bd8d0fb52601.jpg</back></layout></doc>";
            layoutXml[11] = "<?xml version=\"1.0\"?><doc><layout><id>12</id><front>b85a3fd8-03fb-41a8-b432-8d9739eeb7e8.jpg</front><back>6e4b9b94-3b5c-40d4-a924-63b9793da94e.jpg</back></layout></doc>";
            layoutXml[12] = "<?xml version=\"1.0\"?><doc><layout><id>12</id><front>b85a3fd8-03fb-41a8-b432-8d9739eeb7e8.jpg</front><back>6e4b9b94-3b5c-40d4-a924-63b9793da94e.jpg</back></layout></doc>";
            layoutXml[13] = "<?xml version=\"1.0\"?><doc><layout><id>14</id><front>d2e963c9-0faa-44e7-a0b9-30cb55890066.jpg</front><back>000c7770-1423-43cc-86fd-3920cb11aad8.jpg</back></layout></doc>";
            layoutXml[14] = "<?xml version=\"1.0\"?><doc><layout><id>15</id><front>22700f1c-95d2-4da8-a819-f507747e2a2c.jpg</front><back>e9000ffb-07ca-4edd-8008-7b3f510decc3.jpg</back></layout></doc>";
            layoutXml[15] = "<?xml version=\"1.0\"?><doc><layout><id>16</id><front>726af451-cf6a-41d0-be32-9fe2049f5e12.jpg</front><back>2661P_1001I_Beauty_SU94.jpg</back></layout></doc>";
            layoutXml[16] = "<?xml version=\"1.0\"?><doc><layout><id>17</id><front>dillyd.jpg</front><back>2661P_1001I_Dilly.jpg</back></layout></doc>";
            layoutXml[17] = "<?xml version=\"1.0\"?><doc><layout><id>18</id><front>dillyd.jpg</front><back>2661P_1001I_Dilly.jpg</back></layout></doc>";
        }

        /// <summary>
        /// Raised both when the default-layout radio is checked and when it is unchecked. When it
        /// is checked, the handler enables the default-layout inputs, disables the selective ones
        /// and, if the default box holds a number from 1 to 18, selects that row in ListBox2; for
        /// example, "7" selects row 6, "Slide Layout # 7". When it is unchecked, the handler only
        /// clears the message, and the selective radio's handler enables its own inputs.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Button_Lay_Default_CheckedChanged(object sender, EventArgs e)
        {
            MsgText.Text = null;
            MsgText.ForeColor = Color.Blue;
            if (Button_Lay_Default.Checked)
            {
                Button_Change_Default.Enabled = true;
                TextBox_DefaultLayout.Enabled = true;
                Button_Add_Selective.Enabled = false;
                TextBox_Selective_Slides.Enabled = false;
                TextBox_SelectiveLayout.Enabled = false;
                // IsNumeric is tested first, and && short-circuits, so the two conversions never
                // run on text that is not numeric.
                if (Information.IsNumeric(TextBox_DefaultLayout.Text) && !(Conversions.ToDouble(TextBox_DefaultLayout.Text) < 1.0 | Conversions.ToDouble(TextBox_DefaultLayout.Text) > 18.0))
                {
                    layoutIndex = Conversions.ToInteger(TextBox_DefaultLayout.Text);
                    layoutIndex--;
                    // Setting SelectedIndex raises ListBox2's SelectedIndexChanged handler while
                    // layoutIndex still holds the chosen index.
                    ListBox2.SelectedIndex = layoutIndex;
                }
            }
            // Reset on every path, including when the radio is unchecked.
            layoutIndex = -1;
        }

        /// <summary>
        /// Mirror of the default-layout handler for the selective radio. When checked, it enables
        /// the slide-range box, the selective layout box and Add, disables the default-layout
        /// inputs, and selects the ListBox2 row for a valid selective layout number from 1 to 18.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Button_Lay_Selective_CheckedChanged(object sender, EventArgs e)
        {
            MsgText.Text = null;
            MsgText.ForeColor = Color.Blue;
            if (Button_Lay_Selective.Checked)
            {
                Button_Change_Default.Enabled = false;
                TextBox_DefaultLayout.Enabled = false;
                Button_Add_Selective.Enabled = true;
                TextBox_Selective_Slides.Enabled = true;
                TextBox_SelectiveLayout.Enabled = true;
                // The same 1-to-18 test as the default handler, applied to the selective layout
                // box.
                if (Information.IsNumeric(TextBox_SelectiveLayout.Text) && !(Conversions.ToDouble(TextBox_SelectiveLayout.Text) < 1.0 | Conversions.ToDouble(TextBox_SelectiveLayout.Text) > 18.0))
                {
                    layoutIndex = Conversions.ToInteger(TextBox_SelectiveLayout.Text);
                    layoutIndex--;
                    ListBox2.SelectedIndex = layoutIndex;
                }
            }
            // Reset on every path.
            layoutIndex = -1;
        }

        /// <summary>
        /// Validates the default layout number and stores the matching layout name in slot 5. For
        /// example, "05" passes IsNumeric, becomes 5 and index 4, so slot 5 gets layoutNames[4],
        /// the box is rewritten as "5" and row 5 shows 5.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Button_Change_Default_Click(object sender, EventArgs e)
        {
            MsgText.Text = null;
            MsgText.ForeColor = Color.Blue;
            TextBox_DefaultLayout.Text.Replace(" ", "");
            // CompareString treats an empty box as equal to null, so this is the empty-box check.
            if (Operators.CompareString(TextBox_DefaultLayout.Text, null, false) == 0)
            {
                Interaction.Beep();
                MsgText.Text = Resources2.Text33();
                MsgText.ForeColor = Color.Red;
            }
            else
            {
                if (Information.IsNumeric(TextBox_DefaultLayout.Text))
                {
                    // The range 1 to 18 matches the 18 layouts. Out-of-range or non-numeric text
                    // clears the box and returns without touching settings or ListBox1.
                    if (Conversions.ToDouble(TextBox_DefaultLayout.Text) < 1.0 | Conversions.ToDouble(TextBox_DefaultLayout.Text) > 18.0)
                    {
                        Interaction.Beep();
                        MsgText.Text = Resources2.Text33();
                        MsgText.ForeColor = Color.Red;
                        TextBox_DefaultLayout.Text = null;
                        return;
                    }
                }
                else
                {
                    Interaction.Beep();
                    MsgText.Text = Resources2.Text33();
                    MsgText.ForeColor = Color.Red;
                    TextBox_DefaultLayout.Text = null;
                    return;
                }
                // The typed layout number (1 to 18) becomes a zero-based index into layoutNames.
                // The stored setting is the layout's name, not its number.
                layoutIndex = Conversions.ToInteger(TextBox_DefaultLayout.Text);
                layoutIndex--;
                settings[5] = layoutNames[layoutIndex];
                TextBox_DefaultLayout.Text = Conversions.ToString(layoutIndex + 1);
                // Row 5 is the default-layout row in both of Load's branches, so it is replaced in
                // place.
                ListBox1.Items[5] = Resources2.Text32() + ": " + Conversions.ToString(layoutIndex + 1);
                MsgText.Text = Resources2.StringResource934();
                MsgText.ForeColor = Color.Blue;
            }
        }

        /// <summary>
        /// Validates a layout number and a slide range, then appends a selective entry. The stored
        /// slot ends with the layout name, while the new ListBox1 row ends with the layout number.
        /// On each rejection, the handler beeps, shows a red message and returns without changing
        /// settings.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Button_Add_Selective_Click(object sender, EventArgs e)
        {
            MsgText.Text = null;
            MsgText.ForeColor = Color.Blue;
            TextBox_SelectiveLayout.Text.Replace(" ", "");
            // Empty layout box, treated as null by CompareString.
            if (Operators.CompareString(TextBox_SelectiveLayout.Text, null, false) == 0)
            {
                Interaction.Beep();
                MsgText.Text = Resources2.Text33();
                MsgText.ForeColor = Color.Red;
            }
            else if (!Information.IsNumeric(TextBox_SelectiveLayout.Text) || Conversions.ToDouble(TextBox_SelectiveLayout.Text) < 1.0 | Conversions.ToDouble(TextBox_SelectiveLayout.Text) > 18.0)
            {
                Interaction.Beep();
                MsgText.Text = Resources2.Text33();
                MsgText.ForeColor = Color.Red;
                TextBox_SelectiveLayout.Text = null;
            }
            else if (Operators.CompareString(TextBox_Selective_Slides.Text, null, false) == 0)
            {
                // The slide-range box is checked only after the layout number has passed.
                Interaction.Beep();
                MsgText.Text = Resources2.Text67();
                MsgText.ForeColor = Color.Red;
            }
            else
            {
                // For example, slides "3-5" with layout "2" as the first entry give layoutIndex 1.
                // Slot 15 then ends with layoutNames[1], and row 15 ends with "2".
                layoutIndex = Conversions.ToInteger(TextBox_SelectiveLayout.Text);
                layoutIndex--;
                string selectiveSlides = TextBox_Selective_Slides.Text;
                // The slot index is the current row count, which is the index the new row is about
                // to get, so slot and row stay aligned.
                settings[ListBox1.Items.Count] = Resources2.Text34() + ": " + selectiveSlides + ": " + Resources2.Text31() + ": " + layoutNames[layoutIndex];
                ListBox1.Items.Add(Resources2.Text34() + ": " + selectiveSlides + ": " + Resources2.Text31() + ": " + Conversions.ToString(layoutIndex + 1));
                TextBox_SelectiveLayout.Text = Conversions.ToString(layoutIndex + 1);
                MsgText.Text = Resources2.StringResource934();
                MsgText.ForeColor = Color.Blue;
                // Both boxes are cleared and focus returns to the slide-range box, ready for the
                // next entry.
                TextBox_Selective_Slides.Text = null;
                TextBox_SelectiveLayout.Text = null;
                TextBox_Selective_Slides.Focus();
                // Proceed loops over exactly this many entries, starting at slot 15.
                selectiveCount++;
                layoutIndex = -1;
            }
        }

        /// <summary>
        /// Deletes one selective row together with its settings slot. Rows 0 to 14 are refused.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Button_Remove_Selective_Click(object sender, EventArgs e)
        {
            // Nothing is selected.
            if (ListBox1.SelectedItems.Count == 0)
            {
                Interaction.Beep();
                MsgText.Text = Resources2.Text43();
                MsgText.ForeColor = Color.Red;
            }
            else if (ListBox1.SelectedIndex < 15)
            {
                // Rows 0 to 14 are the fixed options; the selection is cleared and nothing is
                // removed.
                Interaction.Beep();
                MsgText.Text = Resources2.Text08();
                MsgText.ForeColor = Color.Red;
                ListBox1.SelectedItems.Clear();
            }
            else
            {
                MsgText.Text = null;
                MsgText.ForeColor = Color.Blue;
                // The slots follow the rows, so the entries after the removed one move up a slot.
                Array.Copy(settings, ListBox1.SelectedIndex + 1, settings, ListBox1.SelectedIndex, settings.Length - ListBox1.SelectedIndex - 1);
                // Array.Copy handles the overlapping ranges as if copying through a temporary
                // buffer. For example, with rows 15 to 17 and row 16 selected, settings[17] has
                // already moved to slot 16 before row 16 is removed; the last slot keeps its old
                // value.
                ListBox1.Items.Remove(ListBox1.Items[ListBox1.SelectedIndex]);
                TextBox_SelectiveLayout.Text = "";
                MsgText.Text = Resources2.StringResource934();
                MsgText.ForeColor = Color.Blue;
                // Keeps the count equal to the number of rows from 15 on.
                selectiveCount--;
            }
        }

        /// <summary>
        /// Opens a new, non-modal help window on each click, with its title and text taken from
        /// resource strings. RichTextBox1 = { Text = ... } sets Text on the help form's existing
        /// box rather than replacing the box.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void HelpOnTopics_Click(object sender, EventArgs e)
        {
            new frmHelp
            {
                Text = Resources2.GetString02(),
                RichTextBox1 = { Text = Resources2.GetString03() }
            }.Show();
        }

        /// <summary>
        /// Same as the topics help, with the layout help strings.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void HelpOnLayout_Click(object sender, EventArgs e)
        {
            new frmHelp
            {
                Text = Resources2.LocalizedText60(),
                RichTextBox1 = { Text = Resources2.LocalizedText61() }
            }.Show();
        }

        /// <summary>
        /// Same pattern, with the help strings for removing entries.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void HelpOnRemove_Click(object sender, EventArgs e)
        {
            new frmHelp
            {
                Text = Resources2.LocalizedText62(),
                RichTextBox1 = { Text = Resources2.LocalizedText63() }
            }.Show();
        }

        /// <summary>
        /// Same pattern, with the help strings for image options.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void HelpOnImages_Click(object sender, EventArgs e)
        {
            new frmHelp
            {
                Text = Resources2.LocalizedText58(),
                RichTextBox1 = { Text = Resources2.LocalizedText59() }
            }.Show();
        }

        /// <summary>
        /// Writes every setting to first-slide tags and OfficeDocumentTools statics, stores the
        /// resolution in the registry, tags every slide with the default layout, and applies each
        /// selective entry. It then saves the presentation, hides the form, writes settings and
        /// closes. An exception at any step shows a message and leaves the form open, with any tags
        /// written up to that point still applied to the unsaved presentation.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Button_Continue_Settings_Click(object sender, EventArgs e)
        {
            try
            {
                // This marker makes the next Load take the saved-settings branch.
                pptSource.Slides[1].Tags.Add("DocCreate", "DocCreate");
                // ProductName comes from the assembly's product attribute; a matching name adds a
                // second marker tag.
                if (Operators.CompareString(ProductName, "Scripter", false) == 0)
                {
                    pptSource.Slides[1].Tags.Add("Scripter", "DocCreate");
                }
                OfficeTools.OfficeDocumentTools.SelectedStyleName = TextBox_Doc_Title.Text;
                OfficeTools.OfficeDocumentTools.SourceFileName = TextBox_Doc_Subtitle.Text;
                // DocTitle is rewritten only when it differs from the box.
                if (Operators.CompareString(pptSource.Slides[1].Tags["DocTitle"], OfficeTools.OfficeDocumentTools.SelectedStyleName, false) != 0)
                {
                    pptSource.Slides[1].Tags.Add("DocTitle", OfficeTools.OfficeDocumentTools.SelectedStyleName);
                }
                // DocSubtitle is written only when the box is not empty and differs from the tag,
                // so clearing the box keeps the old tag.
                if (Operators.CompareString(OfficeTools.OfficeDocumentTools.SourceFileName, null, false) != 0 && Operators.CompareString(pptSource.Slides[1].Tags["DocSubtitle"], OfficeTools.OfficeDocumentTools.SourceFileName, false) != 0)
                {
                    pptSource.Slides[1].Tags.Add("DocSubtitle", OfficeTools.OfficeDocumentTools.SourceFileName);
                }
                // The tag takes slot 2, while IsHeaderEnabled follows the checkbox directly.
                pptSource.Slides[1].Tags.Add("DocCoverPage", settings[2]);
                if (ChkBoxCoverPage.Checked)
                {
                    OfficeTools.OfficeDocumentTools.IsHeaderEnabled = true;
                }
                else
                {
                    OfficeTools.OfficeDocumentTools.IsHeaderEnabled = false;
                }
                pptSource.Slides[1].Tags.Add("DocOrientation", settings[3]);
                // When neither orientation radio is checked, HeaderText and sFile keep whatever
                // values they already hold.
                if (Button_Orientation_Portrait.Checked)
                {
                    OfficeTools.OfficeDocumentTools.HeaderText = Conversions.ToString(2);
                    ThisAddIn.sFile = "cXalgs.XYr";
                }
                else if (Button_Orientation_Landscape.Checked)
                {
                    OfficeTools.OfficeDocumentTools.HeaderText = Conversions.ToString(3);
                    ThisAddIn.sFile = "4SJ168.XXr";
                }
                // Slots 4, 6, 7 and 8 go to their tags unchanged.
                pptSource.Slides[1].Tags.Add("DocOrgStyle", settings[4]);
                pptSource.Slides[1].Tags.Add("DocHideSlide", settings[6]);
                pptSource.Slides[1].Tags.Add("DocHideNotes", settings[7]);
                pptSource.Slides[1].Tags.Add("DocHideCapture", settings[8]);
                // These flags are reset to false before the checkboxes set them, so a value left
                // over from an earlier run does not carry over.
                OfficeTools.OfficeDocumentTools.IsSlideHidden = false;
                OfficeTools.OfficeDocumentTools.KeepFormatting = false;
                OfficeTools.OfficeDocumentTools.ShowWarnings = false;
                if (ChkBoxHideSlide.Checked)
                {
                    OfficeTools.OfficeDocumentTools.IsSlideHidden = true;
                }
                if (ChkBoxHideNotes.Checked)
                {
                    OfficeTools.OfficeDocumentTools.KeepFormatting = true;
                }
                if (ChkBoxHideCapture.Checked)
                {
                    OfficeTools.OfficeDocumentTools.ShowWarnings = true;
                }
                // Slots 11, 12 and 14 go to their tags. The matching flags come from the
                // checkboxes rather than from the slots.
                pptSource.Slides[1].Tags.Add("DocPresenter", settings[11]);
                pptSource.Slides[1].Tags.Add("DocParticipant", settings[12]);
                pptSource.Slides[1].Tags.Add("DocProducer", settings[14]);
                OfficeTools.OfficeDocumentTools.HasErrors = false;
                OfficeTools.OfficeDocumentTools.IsSaved = false;
                OfficeTools.OfficeDocumentTools.IsTracking = false;
                if (ChkBoxPresenter.Checked)
                {
                    OfficeTools.OfficeDocumentTools.HasErrors = true;
                }
                if (ChkBoxParticipant.Checked)
                {
                    OfficeTools.OfficeDocumentTools.IsSaved = true;
                }
                if (ChkBoxProducer.Checked)
                {
                    OfficeTools.OfficeDocumentTools.IsTracking = true;
                }
                // Delivery is tagged from slot 13, and IsRunning is reset before the checkbox sets
                // it.
                pptSource.Slides[1].Tags.Add("DocDelivery", settings[13]);
                OfficeTools.OfficeDocumentTools.IsRunning = false;
                if (ChkBoxTime.Checked)
                {
                    OfficeTools.OfficeDocumentTools.IsRunning = true;
                }
                // The tags keep the button captions, which Load matches when reading them back.
                pptSource.Slides[1].Tags.Add("DocImageDPI", settings[9]);
                pptSource.Slides[1].Tags.Add("DocImageType", settings[10]);
                // Key path = HKEY_CU_Office + the host application's Version string + HKEY_CU_PPT.
                // The value "TOC Image DMinPixel" receives 96, 150, 220 or 300 as a DWORD, and
                // only the checked radio writes.
                if (Button96.Checked)
                {
                    RegistryAccess.Registry.SetValue(ThisAddIn.HKEY_CU_Office + ((Word._Application)AddInHost.AddInContainer.ThisAddIn.Application).Version + ThisAddIn.HKEY_CU_PPT, "TOC Image DMinPixel", 96, RegistryValueKind.DWord);
                }
                if (Button150.Checked)
                {
                    RegistryAccess.Registry.SetValue(ThisAddIn.HKEY_CU_Office + ((Word._Application)AddInHost.AddInContainer.ThisAddIn.Application).Version + ThisAddIn.HKEY_CU_PPT, "TOC Image DMinPixel", 150, RegistryValueKind.DWord);
                }
                if (Button220.Checked)
                {
                    RegistryAccess.Registry.SetValue(ThisAddIn.HKEY_CU_Office + ((Word._Application)AddInHost.AddInContainer.ThisAddIn.Application).Version + ThisAddIn.HKEY_CU_PPT, "TOC Image DMinPixel", 220, RegistryValueKind.DWord);
                }
                if (Button300.Checked)
                {
                    RegistryAccess.Registry.SetValue(ThisAddIn.HKEY_CU_Office + ((Word._Application)AddInHost.AddInContainer.ThisAddIn.Application).Version + ThisAddIn.HKEY_CU_PPT, "TOC Image DMinPixel", 300, RegistryValueKind.DWord);
                }
                // Each image type sets ProcessedCount and two extension strings, one with a
                // leading dot and one without.
                if (ButtonJPG.Checked)
                {
                    OfficeTools.OfficeDocumentTools.ProcessedCount = 17;
                    OfficeTools.OfficeDocumentTools.PreviousStyleName = ".jpg";
                    OfficeTools.OfficeDocumentTools.CurrentStyleName = "jpg";
                }
                if (ButtonPNG.Checked)
                {
                    OfficeTools.OfficeDocumentTools.ProcessedCount = 18;
                    OfficeTools.OfficeDocumentTools.PreviousStyleName = ".png";
                    OfficeTools.OfficeDocumentTools.CurrentStyleName = "png";
                }
                if (ButtonTIF.Checked)
                {
                    OfficeTools.OfficeDocumentTools.ProcessedCount = 21;
                    OfficeTools.OfficeDocumentTools.PreviousStyleName = ".tif";
                    OfficeTools.OfficeDocumentTools.CurrentStyleName = "tif";
                }
                // An empty default layout falls back to the first layout's name before it is
                // tagged.
                if (Operators.CompareString(settings[5], "", false) == 0)
                {
                    settings[5] = "Selledor (default)";
                }
                pptSource.Slides[1].Tags.Add("DocDefaultLayout", settings[5]);
                // Every slide, from 1 to Count, gets DocAllSlideLayout set to the default layout
                // name.
                int slideCount = pptSource.Slides.Count;
                for (int i = 1; i <= slideCount; i++)
                {
                    pptSource.Slides[i].Tags.Add("DocAllSlideLayout", settings[5]);
                }
                // The count is written even when it is zero, so a reload restores no stale
                // entries.
                pptSource.Slides[1].Tags.Add("DocExpectedSelectivePages", selectiveCount.ToString());
                if (selectiveCount > 0)
                {
                    int count = selectiveCount;
                    loopIndex = 1;
                    // Entry n is saved from slot 14 + n under SelectiveLayoutLookup n, so two
                    // entries write slots 15 and 16. SplitSelectiveEntry is then called twice on
                    // the same entry, with true and then false, and the two results go to
                    // ParseSlideRange and ApplySelectiveLayout.
                    while (loopIndex <= count)
                    {
                        pptSource.Slides[1].Tags.Add("SelectiveLayoutLookup" + loopIndex, settings[14 + loopIndex]);
                        string entry = settings[14 + loopIndex];
                        string slidePart = SplitSelectiveEntry(ref entry, true);
                        string layoutPart = SplitSelectiveEntry(ref entry, false);
                        ParseSlideRange(ref slidePart);
                        ApplySelectiveLayout(slidePart, ref layoutPart);
                        loopIndex++;
                    }
                }
                // Saving persists the tags; FullName is read after the save.
                pptSource.Save();
                OfficeTools.OfficeDocumentTools.ExcludedStyleName = pptSource.FullName;
                // The form is hidden before WriteSettings runs. A false result shows a message,
                // and the form closes either way.
                Hide();
                if (!OfficeTools.OfficeDocumentTools.WriteSettings())
                {
                    MessageBox.Show(Resources2.StringResource896(), "File Access Problem", MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
                }
                Close();
            }
            catch (Exception ex)
            {
                // The exception text goes into a message box titled with ThisAddIn.LGPVersion, and
                // the VB error state is cleared.
                ProjectData.SetProjectError(ex);
                Interaction.MsgBox("There was a data error" + ex.Message, MsgBoxStyle.Exclamation, ThisAddIn.LGPVersion);
                Information.Err().Clear();
                ProjectData.ClearProjectError();
            }
        }

        /// <summary>
        /// Closes without writing tags or saving, so changes made in this form are dropped.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Button_Close_TaskPane_Click(object sender, EventArgs e)
        {
            Close();
        }

        /// <summary>
        /// Hides this form and shows frmTags modally with a resource message. The using block
        /// disposes the dialog once it closes, after which the flag is set and this form is shown
        /// again.
        /// </summary>
        [MethodImpl(MethodImplOptions.NoInlining)]
        private void Button_TOC_Markers_Click(object sender, EventArgs e)
        {
            Hide();
            using (frmTags fDocTags = new frmTags
            {
                MsgText = { Text = Resources2.LocalizedText532() }
            })
            {
                fDocTags.ShowDialog();
            }
            markersEdited = true;
            Show();
        }
    }
}
