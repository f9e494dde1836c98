/*
 * Hosts a Word add-in that holds the program's shared settings in static fields, builds its
 * registry and folder paths at startup, and can also open a PowerPoint presentation for the
 * document-creation form. At startup the host calls Initialize and then FinishInitialization. The
 * Startup handler then runs LoadAddIn, which sets the UI culture and Word reference and calls
 * LoadVariables, then checks registration and calls MasterFilesOk. LoadVariables must run before
 * MasterFilesOk, because it fills the user-folder paths that MasterFilesOk creates and copies
 * into. The static fields are shared by every caller in the process, and Ribbon1.addinLoadedOk
 * records whether loading completed.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Runtime.InteropServices;
using System.Security.Permissions;
using System.Windows.Forms;
using Microsoft.Office.Core;
using Microsoft.Office.Interop.Word;
using Microsoft.Office.Interop.PowerPoint;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Shell32;
namespace brariVel
{
/// <summary>
/// The public fields are static and shared across the process. The instance members hold only the
/// Word application, the task panes and the smart tags.
/// </summary>
[global::Microsoft.VisualStudio.Tools.Applications.Runtime.StartupObjectAttribute(0)]
[global::System.Security.Permissions.PermissionSetAttribute(global::System.Security.Permissions.SecurityAction.Demand, Name="FullTrust")]
public sealed class ThisAddIn : Microsoft.Office.Tools.AddInBase
    {
        /// <summary>
        /// Identity values fixed in the static constructor. Most registry paths and folder paths
        /// below are built by joining these.
        /// </summary>
        public static string Publisher;
        public static string ProductName;
        public static string ProductVersion;
        public static string PriorVersion;
        public static string LGPVersion;
        public static string zCtrlSerial;
        public static string LGProTemplate;
        public static string SGProTemplate;
        /// <summary>
        /// Key paths here have no hive prefix and are passed unchanged to RegistryAccess.Registry.
        /// The HKEY_LM names take Publisher and the HKEY_CU names take the settings root.
        /// </summary>
        public static string HKEY_LM;
        public static string HKEY_CU;
        public static string HKEY_CU_Prod;
        public static string HKEY_CU_Path;
        public static string HKEY_CU_ProdReg;
        public static string HKEY_CU_PriorPath;
        public static string ControlFreakPath;
        public static string pririNoCFPrior;
        public static string pririNoWrdPref;
        public static string pririNoPPTPref;
        public static string pririNoXLSPref;
        public static string HKEY_CU_Office;
        public static string HKEY_CU_PPT;
        public static string ControlFreak;
        public static string zCtrlFile;
        public static string gPrefFile;
        public static string zWfile;
        public static string ProEditorFile;
        public static string AllUserLib;
        public static string CommonSubPath;
        public static string GroupCodeLabel;
        /// <summary>
        /// Left null by the static constructor and filled only in LoadVariables, so any registry
        /// read that uses these paths must come after that call.
        /// </summary>
        public static string HKEY_LM_Path;
        public static string HKEY_LM_CF_Path;
        public static string LocalRegistry;
        public static string MasterRegistry;
        public static string OfficeAppNumber;
        public static string OfficeName;
        public static string OfficeVersion;
        public static string ActualVersion;
        public static string PrdPref;
        public static string ProductFullName;
        public static string ProductType;
        public static string UserDeskTop;
        public static string VersionNumber;
        public static string zActivated;
        public static string zLicense;
        public static string ProfileControlPath;
        public static string ProfileMasterPath;
        public static string AppData;
        public static string selledorMasters;
        public static string selledorTemplate;
        public static int RegularVersion;
        public static string ValidKeyPrefix;
        public static string SKUid;
        public static string PBKey;
        public static string PreviewId;
        public static string LayoutId;
        public static string PrimaryDrive;
        public static int initErrReturn;
        public static bool pririNoBack;
        public static string BuildLevel;
        /// <summary>
        /// Each value is built in LoadVariables by joining a short label prefix and a value
        /// decrypted from the registry. Before that call they are null.
        /// </summary>
        public static string ControlPdValue;
        public static string ControlSerialValue;
        public static string ControlActivationValue;
        public static string ControlPublisherValue;
        public static string ControlCopyrightValue;
        public static string ControlStateValue;
        public static string ControlOsValue;
        public static string ControlWordValue;
        public static string ControlPowerPointValue;
        public static string ControlExcelValue;
        public static string ControlOutlookValue;
        public static string ProdSerial;
        public static string MachineAddr;
        public static string ProdStatus;
        public static string ActDate;
        public static string RegDate;
        /// <summary>
        /// All start false, and nothing in this file sets them.
        /// </summary>
        public static bool RejectedTerms;
        public static bool ClkedSaveAs;
        public static bool ClkedSave;
        public static bool ClkedNbrList;
        public static string MyDocs;
        public static string selledorDirectory;
        public static string zWorkDoc;
        public static string strCurFor;
        public static string sFile;
        public static string LGPMasters;
        public static string LGPTemplate;
        public static bool PerpetualLicense;
        public static bool ProductIsLicensed;
        public static string pfTemplates;
        public static string zPfSerial;
        public static string pfMstBase;
        public static string pfMstUser;
        public static string pfMstWork;
        public static string pfLibrarian;
        public static string pfSupport;
        public static string pfMstDefault;
        public static string LGPDefault;
        /// <summary>
        /// Defaults come from the static constructor. LoadVariables overwrites them from numbered
        /// lines in the preferences file when that file exists.
        /// </summary>
        public static string uPreflogoFile;
        public static string uPrefCopyright;
        public static string uPrefSlideSize;
        public static string uPrefSlideFrame;
        public static string uPrefRevDate;
        public static string uPrefSaveFile;
        public static string uPrefUpdates;
        public static string uPrefCol2Hding;
        public static string uPrefCol3Hding;
        public static string uPrefCollectionFile;
        /// <summary>
        /// Each starts as a numbered prefix joined with the matching uPref value, in the same
        /// format as a line in the preferences file.
        /// </summary>
        public static string ControlColumnTwoValue;
        public static string ControlColumnThreeValue;
        public static string ControlCollectionValue;
        public static string LGPUserInterface;
        public static string FileType;
        public static string FileFullName;
        public static bool PririnoStylesLoaded;

        /// <summary>
        /// Backing fields for the CustomTaskPanes and VstoSmartTags properties, filled by
        /// InitializeControls.
        /// </summary>
        private Microsoft.Office.Tools.CustomTaskPaneCollection customTaskPanes;
        private Microsoft.Office.Tools.SmartTagCollection vstoSmartTags;
        /// <summary>
        /// Set once in Initialize from the host and exposed read-only through Application.
        /// </summary>
        private Microsoft.Office.Interop.Word.Application application;
		
		/// <summary>
		/// Runs once before the class is first used. The statements depend on their order, because
		/// later paths join fields assigned above them.
		/// </summary>
		static ThisAddIn()
		{
			
			// Product, Application All-Users, All-Machines Variables
			
			Publisher = "pririNo2100";
			ProductName = "Scripter";
			ProductVersion = "3";
            PriorVersion = "2";
			LGPVersion = ProductName;
			zCtrlSerial = "CTRL1";
			LGProTemplate = "ScripterPro.dotx";
			SGProTemplate = "ScripterShortPro.dotx";

            // For example, HKEY_CU_Path becomes HKEY_CU followed by "\", ProductName and "\3",
            // because ProductVersion is "3".
            HKEY_LM = @"Software\" + Publisher;
            HKEY_CU = @"Software\VB and VBA Program Settings\" + Publisher;
			HKEY_CU_Prod = HKEY_CU + @"\" + ProductName;
			HKEY_CU_Path = HKEY_CU + @"\" + ProductName + @"\" + ProductVersion;
			// Unlike the paths beside it, this path uses a fixed segment and the version, not
			// ProductName.
			HKEY_CU_ProdReg = HKEY_CU + @"\pririNo\" + ProductVersion;
            // Points at the settings of PriorVersion "2" beside the current version.
            HKEY_CU_PriorPath = HKEY_CU_Prod + @"\" + PriorVersion;

            ControlFreakPath = HKEY_CU_Path + @"\ControlFreak";
            pririNoCFPrior = HKEY_CU_PriorPath + @"\ControlFreak";
            // LoadVariables assigns the same three values again from HKEY_CU_Path.
            pririNoWrdPref = HKEY_CU_Path + @"\Word2003";
            pririNoPPTPref = HKEY_CU_Path + @"\PowerPoint2003";
            pririNoXLSPref = HKEY_CU_Path + @"\Excel2003";

			HKEY_CU_Office = @"Software\Microsoft\Office";
			// The Office number here is fixed at 12.0 and is not read from the running Word.
			HKEY_CU_PPT = @"Software\Microsoft\Office\12.0\PowerPoint";
				
			ControlFreak = "ST-02";
			// These relative file paths start with a backslash so they can be appended to a base
			// folder that has no trailing separator.
			zCtrlFile = @"\ControlFreak\ControlFreak001.bat";
			gPrefFile = @"\Preferences\UserInterface.txt";
			zWfile = @"\ControlFreak\ControlFreak002.bat";
			ProEditorFile = @"\Scripter\ScripterEditor.docm";

			// Explicit nulls mark values that LoadVariables or later code fills. Code that reads
			// them earlier gets null.
			AllUserLib = null;
			CommonSubPath = null;
			GroupCodeLabel = null;
			HKEY_LM_Path = null;
			HKEY_LM_CF_Path = null;
			LocalRegistry = null;
			MasterRegistry = null;
			OfficeAppNumber = null;
			OfficeName = null;
			OfficeVersion = null;
			ActualVersion = null;
			PrdPref = null;
			ProductFullName = null;
			ProductType = null;
			UserDeskTop = null;
			VersionNumber = null;
			zActivated = null;
			zLicense = null;
			ProfileControlPath = null;
			ProfileMasterPath = null;
			AppData = null;
			selledorMasters = null;
			selledorTemplate = null;
			RegularVersion = 3;
			ValidKeyPrefix = null;
			SKUid = null;
			PBKey = null;
			PreviewId = null;
			LayoutId = null;
			PrimaryDrive = null;
			initErrReturn = 0;
			pririNoBack = false;
			BuildLevel = null;
			ControlPdValue = null;
			ControlSerialValue = null;
			ControlActivationValue = null;
			ControlPublisherValue = null;
			ControlCopyrightValue = null;
			ControlStateValue = null;
			ControlOsValue = null;
			ControlWordValue = null;
			ControlPowerPointValue = null;
			ControlExcelValue = null;
			ControlOutlookValue = null;
			ProdSerial = null;
			MachineAddr = null;
			ProdStatus = null;
			ActDate = null;
			RegDate = null;
			RejectedTerms = false;
			ClkedSaveAs = false;
			ClkedSave = false;
			ClkedNbrList = false;
			// Personal is the user's Documents folder. selledorDirectory is a subfolder of it,
			// which MasterFilesOk creates if it is missing.
			MyDocs = Environment.GetFolderPath(Environment.SpecialFolder.Personal);
			selledorDirectory = MyDocs + @"\Scripter";
			zWorkDoc = @"\Scripter\ScripterDoc.docx";
			sFile = @"\ControlFreak\Preferences.chs";
			zPfSerial = null;
			pfMstBase = null;
			pfMstUser = null;
			pfMstWork = null;
			pfLibrarian = null;
			pfSupport = null;
			pfMstDefault = null;
            // A resource text plus a trailing backslash, so it can be joined directly with a
            // following folder or file name. LoadVariables computes it again.
            LGPDefault = global::App.Resources.Resources2.TextResource16140() + @"\";
            // The default logo location is the installed version folder under Program Files (x86).
            // A "05.)" preference line replaces it.
            uPreflogoFile = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) + @"\" + Publisher + @"\" + ProductName + @"\" + ProductVersion + @"\";
			uPrefCopyright = "";
			uPrefSlideSize = @"SDXGA";
			uPrefSlideFrame = "";
			uPrefRevDate = "MM-yy";
			uPrefSaveFile = null;
			uPrefUpdates = "";
			uPrefCol2Hding = null;
			uPrefCol3Hding = null;
			uPrefCollectionFile = null;
			// Joining a null string in C# adds nothing, so these start as exactly "10.)", "11.)"
			// and "12.)". LoadVariables rebuilds ControlCollectionValue.
			ControlColumnTwoValue = "10.)" + uPrefCol2Hding;
			ControlColumnThreeValue = "11.)" + uPrefCol3Hding;
			ControlCollectionValue = "12.)" + uPrefCollectionFile;
			LGPUserInterface = null;
			FileType = null;
			FileFullName = null;
			PririnoStylesLoaded = false;
			
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		protected override void Initialize()
		{
			// The base setup must run first. The Word host item is then fetched before the
			// caching, control and data steps, which run in a fixed order.
			base.Initialize();
			this.application = this.GetHostItem<Microsoft.Office.Interop.Word.Application>(typeof(Microsoft.Office.Interop.Word.Application), "Application");
			// Registers this instance so static code, such as LoadAddIn, can reach the Word
			// Application through AddInContainer.ThisAddIn.
			global::AddInHost.AddInContainer.ThisAddIn = this;
			global::System.Windows.Forms.Application.EnableVisualStyles();
			this.InitializeCachedData();
			this.InitializeControls();
			this.InitializeComponents();
			this.InitializeData();
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		protected override void FinishInitialization()
		{
			// OnStartup is where the Startup event is raised. Its handler here is
			// ThisAddIn_Startup, which runs LoadAddIn.
			this.OnStartup();
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		protected override void InitializeDataBindings()
		{
			// Binding happens between BeginInit and EndInit on the add-in and on its two
			// collections.
			this.BeginInitialization();
			this.BindToData();
			this.EndInitialization();
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		private void InitializeCachedData()
		{
			// Does nothing unless a data host exists and has already initialized its cache.
			if ((this.DataHost != null))
			{
				if (this.DataHost.IsCacheInitialized)
				{
					this.DataHost.FillCachedData(this);
				}
			}
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		private void InitializeData()
		{
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		private void BindToData()
		{
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
		private void StartCaching(System.String controlName)
		{
			// These helpers pass this add-in and a control name to DataHost, so they need a
			// non-null DataHost.
			this.DataHost.StartCaching(this, controlName);
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
		private void StopCaching(System.String controlName)
		{
			this.DataHost.StopCaching(this, controlName);
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
		private System.Boolean IsCached(System.String controlName)
		{
			return this.DataHost.IsCached(this, controlName);
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		private void BeginInitialization()
		{
			// The add-in is opened first and then its collections. EndInitialization closes them
			// in the reverse order.
			this.BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.CustomTaskPanes)).BeginInit();
			((System.ComponentModel.ISupportInitialize)(this.VstoSmartTags)).BeginInit();
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		private void EndInitialization()
		{
			((System.ComponentModel.ISupportInitialize)(this.VstoSmartTags)).EndInit();
			((System.ComponentModel.ISupportInitialize)(this.CustomTaskPanes)).EndInit();
			// Closes the add-in last, mirroring BeginInitialization.
			this.EndInit();
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		private void InitializeControls()
		{
			// Both collections come from the factory held by AddInContainer and are stored through
			// the synchronized property setters.
			this.CustomTaskPanes = ((Microsoft.Office.Tools.Factory)global::AddInHost.AddInContainer.GetFactory()).CreateCustomTaskPaneCollection(null, null, "CustomTaskPanes", "CustomTaskPanes", this);
			this.VstoSmartTags = ((Microsoft.Office.Tools.Factory)global::AddInHost.AddInContainer.GetFactory()).CreateSmartTagCollection(null, null, "VstoSmartTags", "VstoSmartTags", this);
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		private void InitializeComponents()
		{
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Never)]
		[global::System.CodeDom.Compiler.GeneratedCodeAttribute("Microsoft.VisualStudio.Tools.Office.ProgrammingModel.dll", "12.0.0.0")]
		protected override void OnShutdown()
		{
			((System.IDisposable)(this.VstoSmartTags)).Dispose();
			((System.IDisposable)(this.CustomTaskPanes)).Dispose();
			// The smart tags and task panes are disposed before the base shutdown runs.
			base.OnShutdown();
		}
		
		[global::System.Diagnostics.DebuggerNonUserCodeAttribute()]
		[global::System.ComponentModel.EditorBrowsableAttribute(global::System.ComponentModel.EditorBrowsableState.Advanced)]
		private bool NeedsFill(System.String controlName)
		{
			return this.DataHost.NeedsFill(this, controlName);
		}
		
		internal Microsoft.Office.Tools.CustomTaskPaneCollection CustomTaskPanes
		{
			get
			{
				return this.customTaskPanes;
			}
			// Synchronized makes the setter take a lock on this instance while it assigns.
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this.customTaskPanes = value;
			}
		}
		
		internal Microsoft.Office.Tools.SmartTagCollection VstoSmartTags
		{
			get
			{
				return this.vstoSmartTags;
			}
			[System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.Synchronized)]
			set
			{
				this.vstoSmartTags = value;
			}
		}
		
		/// <summary>
		/// Read-only. The only assignment is in Initialize.
		/// </summary>
		internal Microsoft.Office.Interop.Word.Application Application
		{
			get
			{
				return this.application;
			}
		}
		
		/// <summary>
		/// Asks the user for a PowerPoint presentation, either one already open in a running
		/// PowerPoint or a file picked from disk. It then brings that presentation's window up and
		/// shows frmDocCreate without waiting for it. Any exception ends in one critical message
		/// box.
		/// </summary>
		public void DocCreate()
		{
			Microsoft.Office.Interop.PowerPoint.Application pptApp;
			Microsoft.Office.Interop.PowerPoint.Presentation CurrentPres;
			// True only when this method started a new PowerPoint instance. In that case there are
			// no open presentations to offer, so the list dialog is skipped.
			bool bCreatedObject = false;
			Shell32.Shell MyShell = null;
			// Used only as the folder where the file picker starts.
			string sDocName = Environment.GetFolderPath(Environment.SpecialFolder.Personal);
			try
			{
				MyShell = new Shell32.Shell();
				// Minimizes every window first, so the chosen presentation is the one left in view
				// at the end.
				MyShell.MinimizeAll();
				frmFileIsOpen frmFileIsOpen;

				// A running POWERPNT process means the running instance is reused. If no such
				// object is registered, GetActiveObject throws and the catch below reports it.
				if (Process.GetProcessesByName("POWERPNT").Count<Process>() > 0)
				{
					pptApp = (Microsoft.Office.Interop.PowerPoint.Application)Marshal.GetActiveObject("PowerPoint.Application");
					pptApp.Visible = MsoTriState.msoTrue;
					pptApp.WindowState = PpWindowState.ppWindowMinimized;
				}
				else
				{
					pptApp = new Microsoft.Office.Interop.PowerPoint.Application();
					bCreatedObject = true;
					pptApp.Visible = MsoTriState.msoTrue;
				}
				if (bCreatedObject == false)
				{
					frmFileIsOpen = new frmFileIsOpen();
					// Clears any selection left from an earlier call before the dialog fills it
					// again.
					global::PowerPointState.SelectedPresentationName = null;
					foreach (Microsoft.Office.Interop.PowerPoint.Presentation currentPres in pptApp.Presentations)
					{
						frmFileIsOpen.ListBox1.Items.Add(currentPres.Name);
					}
					frmFileIsOpen.ShowDialog();
					if (global::PowerPointState.Cancelled)
					{
						// The flag is reset so the next call does not see an old cancel.
						global::PowerPointState.Cancelled = false;
						return;
					}
					else if (Operators.CompareString(global::PowerPointState.SelectedPresentationName, null, false) != 0)
					{
						CurrentPres = pptApp.Presentations[global::PowerPointState.SelectedPresentationName];
						CurrentPres.Application.Activate();
						// Office collections start at 1, so Windows[1] is the presentation's first
						// window. It is restored from the minimized state set above.
						CurrentPres.Windows[1].WindowState = PpWindowState.ppWindowNormal;
						// Lets pending window messages run before the form appears over
						// PowerPoint.
						System.Windows.Forms.Application.DoEvents();
						frmDocCreate FrmDocCreate = new frmDocCreate();
						FrmDocCreate.Show();
						return;
					}
				}
				Microsoft.Office.Core.FileDialog objfile = pptApp.get_FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFilePicker);
				objfile.Title = "Select PowerPoint File";
				objfile.InitialFileName = sDocName;
				objfile.AllowMultiSelect = false;
				// FileDialog.Show returns 0 when the user cancels, and in that case nothing is
				// opened.
				if (objfile.Show() == 0)
				{
					return;
				}
				// Opens the single picked file as read-write and titled, in a window. Multi-select
				// is off, so Item(1) is the only choice.
				CurrentPres = pptApp.Presentations.Open(objfile.SelectedItems.Item(1), MsoTriState.msoFalse, MsoTriState.msoFalse, MsoTriState.msoTrue);
				CurrentPres.Application.Activate();
				System.Windows.Forms.Application.DoEvents();
				// Minimizes everything again after activating, then restores only the
				// presentation's window.
				MyShell.MinimizeAll();
				CurrentPres.Windows[1].WindowState = PpWindowState.ppWindowNormal;
				frmDocCreate frmDocCreate = new frmDocCreate();
				frmDocCreate.Show();
				objfile = null;
			}
			catch (System.Exception exception)
			{
				// SetProjectError and ClearProjectError bracket the handler to keep the Visual
				// Basic Err object in step. The user sees a resource text followed by the
				// exception message.
				ProjectData.SetProjectError(exception);
				Interaction.MsgBox(global::App.Resources.Resources2.LocalizedText242() + "\r" + exception.Message, MsgBoxStyle.Critical, LGPVersion);
				ProjectData.ClearProjectError();
			}
		}
		
		public void pririNoAbout()
		{
			frmAbout frmAbout;

			frmAbout = new frmAbout();
			frmAbout.ShowDialog();
		}
		
		/// <summary>
		/// Runs at startup. It sets the thread's UI culture from Word, reads settings through
		/// LoadVariables, and marks the add-in as loaded only when registration and the master
		/// folders both check out.
		/// </summary>
		private void LoadAddIn()
		{
			try
			{
				int appMsLcid;
									
				// Takes the language ID of Word's user interface, so culture-based lookups on this
				// thread match Word's UI language.
				appMsLcid = ((Microsoft.Office.Interop.Word._Application)global::AddInHost.AddInContainer.ThisAddIn.Application).LanguageSettings.get_LanguageID(MsoAppLanguageID.msoLanguageIDUI);
				System.Threading.Thread.CurrentThread.CurrentUICulture = new System.Globalization.CultureInfo(appMsLcid);
				
				// Must come before LoadVariables, which reads Word options and the Word version
				// through WordMacros.WordApplication.
				global::WordAddIn.Core.WordMacros.WordApplication = global::AddInHost.AddInContainer.ThisAddIn.Application;

				// LoadVariables reports its own errors and returns normally, so the checks below
				// still run after a failure inside it.
				LoadVariables();

				// A repeated call after a successful load stops here, leaving everything as it is.
				if (global::brariVel.Ribbon1.addinLoadedOk)
					return;

				// When the application is not registered, addinLoadedOk stays false and
				// appVersionUpdate is cleared.
				if (!global::LoadState.ApplicationIsRegistered())
				{
					global::brariVel.Ribbon1.appVersionUpdate = false;
					return;
				}

				// Uses the user-folder paths filled by LoadVariables. On false, addinLoadedOk
				// stays false, so Application_DocumentOpen does nothing.
				if (!global::AddInHost.AddInContainer.ThisAddIn.MasterFilesOk())
					return;

				// Set only after registration and the master files have both passed.
				Ribbon1.addinLoadedOk = true;
				if (global::LoadState.IsActivated)
				{
					global::LoadState.IsActivated = false;
				}					
			}
			catch (Exception ex)
			{
				// Any exception here is dropped without a message, leaving addinLoadedOk as it
				// was.
				ProjectData.SetProjectError(ex);
				Exception exception = ex;
				ProjectData.ClearProjectError();
			}
		}
		
		/// <summary>
		/// Fills the static paths and settings. It writes a few registry values, makes sure a
		/// default user folder exists, and derives the user and installed folder layouts from it.
		/// It then decrypts licensing values from the registry and finally reads the numbered
		/// preferences file. Later steps depend on fields set by earlier ones, so the order of
		/// statements matters.
		/// </summary>
		public void LoadVariables()
		{
			string wrdAppDefaultPath;
			string userProfileDefaultPath;
			Simple3Des oSimple3Des3;
			string PrwString3;
			string encryptedVersion;
			string[] LocVersion;
			string macAddr;
			
			try
			{
                // Assigned again from HKEY_CU_Path, with the same values as in the static
                // constructor.
                pririNoWrdPref = global::brariVel.ThisAddIn.HKEY_CU_Path + @"\Word2003";
                pririNoPPTPref = global::brariVel.ThisAddIn.HKEY_CU_Path + @"\PowerPoint2003";
                pririNoXLSPref = global::brariVel.ThisAddIn.HKEY_CU_Path + @"\Excel2003";
				
				// Creates this fixed settings key under the current user if it does not exist yet.
				if (global::RegistryAccess.Registry.CurrentUser.OpenSubKey(@"Software\VB and VBA Program Settings\pririNo300") == null)
				{
					global::RegistryAccess.Registry.CurrentUser.CreateSubKey(@"Software\VB and VBA Program Settings\pririNo300");
				}
				global::brariVel.ThisAddIn.OfficeAppNumber = "12.0";
				string strOfPathName = Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_CU_Path, "UID", null));
				// The UID value is set to "12.0" when it is missing, empty, or equal to the
				// KeyTable entry. The `|` operator evaluates both comparisons.
				if ((Operators.CompareString(strOfPathName, null, false) == 0) | (Operators.CompareString(strOfPathName, global::ResourceKeys.KeyTable.GetString(37412), false) == 0))
				{
					global::RegistryAccess.Registry.SetValue(global::brariVel.ThisAddIn.HKEY_CU_Path, "UID", "12.0");
				}
				// HKEY_LM_Path depends on OfficeAppNumber being set first. For example, it becomes
				// "Software\pririNo2100\12.0\Scripter\3".
				global::brariVel.ThisAddIn.HKEY_LM_Path = global::brariVel.ThisAddIn.HKEY_LM + @"\" + global::brariVel.ThisAddIn.OfficeAppNumber + @"\" + global::brariVel.ThisAddIn.ProductName + @"\" + global::brariVel.ThisAddIn.ProductVersion;
				global::brariVel.ThisAddIn.ProductFullName = Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_Path, "Product", null));
				global::brariVel.ThisAddIn.ProductType = Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_Path, "Type", null));
				global::brariVel.ThisAddIn.OfficeName = Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_Path, "OfficeName", null));
				global::brariVel.ThisAddIn.OfficeVersion = Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_Path, "OfficeVersion", null));
				// Starts and ends with a backslash, so it joins a base folder and a following
				// subfolder with single separators.
				global::brariVel.ThisAddIn.CommonSubPath = @"\" + global::brariVel.ThisAddIn.Publisher + @"\" + global::brariVel.ThisAddIn.ProductName + @"\" + global::brariVel.ThisAddIn.ProductVersion + @"\";
				// Built from ProductFullName read just above. For example, a Product value "X"
				// gives HKEY_LM followed by "\X\ControlFreak".
				global::brariVel.ThisAddIn.HKEY_LM_CF_Path = global::brariVel.ThisAddIn.HKEY_LM + @"\" + global::brariVel.ThisAddIn.ProductFullName + @"\ControlFreak";
				string officeNumber = Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_CU_Path, global::ResourceKeys.KeyTable.GetString(45588), null));
				// The stored Office number is rewritten whenever it is missing or differs from
				// OfficeAppNumber.
				if ((officeNumber == null) | (Operators.CompareString(officeNumber, global::brariVel.ThisAddIn.OfficeAppNumber, false) != 0))
				{
					global::RegistryAccess.Registry.SetValue(global::brariVel.ThisAddIn.HKEY_CU_Path, global::ResourceKeys.KeyTable.GetString(45588), global::brariVel.ThisAddIn.OfficeAppNumber);
				}
                wrdAppDefaultPath = ((Microsoft.Office.Interop.Word._Application)global::WordAddIn.Core.WordMacros.WordApplication).Options.get_DefaultFilePath(WdDefaultFilePath.wdDocumentsPath);
                // Falls back to the Documents folder when Word reports no documents path.
                // CompareString treats null and "" alike.
                if (Operators.CompareString(wrdAppDefaultPath, null, false) == 0)
				{
					wrdAppDefaultPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal);
				}
				userProfileDefaultPath = Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_CU, "selledorDefaultPath", null));
				// Loops until the chosen path is an existing folder. With no saved path, Yes takes
				// Word's documents path. No opens a folder picker, and cancelling it shows the
				// question again. A saved path that no longer exists is reset to null, so the
				// question comes back.
				while (true)
				{
					if (Operators.CompareString(userProfileDefaultPath, null, false) == 0)
					{
						if (Interaction.MsgBox(global::App.Resources.Resources2.LoadText23() + "\r\r" + wrdAppDefaultPath + "\r\r" + global::App.Resources.Resources2.LoadText22(), MsgBoxStyle.YesNo, global::App.Resources.Resources2.StringResource1366() + global::ResourceKeys.KeyTable.GetString(31632) + global::brariVel.ThisAddIn.LGPVersion) == MsgBoxResult.No)
						{
							Microsoft.Office.Core.FileDialog frmFind = ((Microsoft.Office.Interop.Word._Application)global::WordAddIn.Core.WordMacros.WordApplication).get_FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogFolderPicker);
							frmFind.Title = global::App.Resources.Resources2.LocalizedText262();
							frmFind.InitialFileName = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile);
							frmFind.AllowMultiSelect = false;
							if (frmFind.Show() == 0)
							{
								continue;
							}
							// Takes the first picked folder. Multi-select is off, so there is only
							// one.
							userProfileDefaultPath = Conversions.ToString(Enumerable.ElementAtOrDefault(Enumerable.Cast<object>(frmFind.SelectedItems), 0));
							global::RegistryAccess.Registry.SetValue(global::brariVel.ThisAddIn.HKEY_CU, "selledorDefaultPath", userProfileDefaultPath);
							frmFind = null;
						}
						else
						{
							userProfileDefaultPath = wrdAppDefaultPath;
							global::RegistryAccess.Registry.SetValue(global::brariVel.ThisAddIn.HKEY_CU, "selledorDefaultPath", userProfileDefaultPath);
						}
						// Whenever a default path has just been chosen, the template path is set
						// to the same folder.
						global::RegistryAccess.Registry.SetValue(global::brariVel.ThisAddIn.HKEY_CU, "selledorTemplatePath", userProfileDefaultPath);
					}
					if (Directory.Exists(userProfileDefaultPath))
					{
						break;
					}
					userProfileDefaultPath = null;
				}
				// The trailing backslash is needed because Strings.Left below removes exactly one
				// character.
				if (!userProfileDefaultPath.EndsWith(@"\"))
				{
					userProfileDefaultPath += @"\";
				}
				// Sets Word's documents path to this folder only when Word has none of its own.
				if (Operators.CompareString(((Microsoft.Office.Interop.Word._Application)global::WordAddIn.Core.WordMacros.WordApplication).Options.get_DefaultFilePath(WdDefaultFilePath.wdDocumentsPath), null, false) == 0)
				{
					((Microsoft.Office.Interop.Word._Application)global::WordAddIn.Core.WordMacros.WordApplication).Options.set_DefaultFilePath(WdDefaultFilePath.wdDocumentsPath, userProfileDefaultPath);
				}
				// Fills the template path when it is still missing, such as when a saved default
				// path existed without one.
				if (Operators.ConditionalCompareObjectEqual(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_CU, "selledorTemplatePath", null), null, false))
				{
					global::RegistryAccess.Registry.SetValue(global::brariVel.ThisAddIn.HKEY_CU, "selledorTemplatePath", userProfileDefaultPath);
				}
				// Starts as "Preferences". Two decrypted segments are added later, each followed
				// by a backslash.
				global::brariVel.ThisAddIn.PrdPref = @"Preferences";
				// For example, this gives the Program Files (x86) folder, then
				// Publisher\ProductName\3, then "\Masters\". The pf paths below are all subfolders
				// of this path.
				global::brariVel.ThisAddIn.ProfileMasterPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) + global::brariVel.ThisAddIn.CommonSubPath + @"Masters\";
				global::brariVel.ThisAddIn.ProfileControlPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) + global::brariVel.ThisAddIn.CommonSubPath + @"ControlFreak\";
				global::brariVel.ThisAddIn.UserDeskTop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) + @"\";
				global::brariVel.ThisAddIn.zPfSerial = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) + global::brariVel.ThisAddIn.CommonSubPath;
                global::brariVel.ThisAddIn.LGPDefault = global::App.Resources.Resources2.TextResource16140() + @"\";
                global::brariVel.ThisAddIn.pfMstDefault = global::brariVel.ThisAddIn.ProfileMasterPath + global::brariVel.ThisAddIn.LGPDefault;
				global::brariVel.ThisAddIn.pfMstUser = global::brariVel.ThisAddIn.ProfileMasterPath + @"User\";
				global::brariVel.ThisAddIn.pfMstWork = global::brariVel.ThisAddIn.ProfileMasterPath + @"WorkSpace\";
				global::brariVel.ThisAddIn.pfSupport = global::brariVel.ThisAddIn.ProfileMasterPath + @"SupportFiles\";
				global::brariVel.ThisAddIn.pfTemplates = global::brariVel.ThisAddIn.ProfileMasterPath + @"Templates\";
				global::brariVel.ThisAddIn.pfMstBase = global::brariVel.ThisAddIn.ProfileMasterPath + @"Repository\";
				global::brariVel.ThisAddIn.VersionNumber = Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_Path, "VersionNumber", null));
				global::brariVel.ThisAddIn.GroupCodeLabel = global::brariVel.ThisAddIn.Publisher;
				// This drops the backslash added above so the concatenations below give single
				// separators. For example, "C:\Users\A\Documents\" becomes "C:\Users\A\Documents",
				// and LGPMasters becomes "C:\Users\A\Documents\pririNo2100\Scripter\3\Masters\".
				userProfileDefaultPath = Strings.Left(userProfileDefaultPath, checked(Strings.Len(userProfileDefaultPath) - 1));
				// Replace starts at character 1 with count -1, so every forward slash becomes a
				// backslash.
				userProfileDefaultPath = Strings.Replace(userProfileDefaultPath, @"/", @"\", 1, -1, CompareMethod.Binary);
				global::brariVel.ThisAddIn.LGPMasters = userProfileDefaultPath + @"\" + global::brariVel.ThisAddIn.Publisher + @"\" + global::brariVel.ThisAddIn.ProductName + @"\" + global::brariVel.ThisAddIn.ProductVersion + @"\Masters\";
				// CommonSubPath starts and ends with a backslash, so this gives
				// "...\Documents\pririNo2100\Scripter\3\Templates\".
				global::brariVel.ThisAddIn.LGPTemplate = userProfileDefaultPath + global::brariVel.ThisAddIn.CommonSubPath + @"Templates\";
				global::brariVel.ThisAddIn.LGPTemplate = Strings.Replace(global::brariVel.ThisAddIn.LGPTemplate, @"/", @"\", 1, -1, CompareMethod.Binary);
				// The default collection is LGPDefault unless a "12.)" preference line replaces
				// it.
				uPrefCollectionFile = global::brariVel.ThisAddIn.LGPDefault;
                // LGPDefault already ends with a backslash, so "Preferences" is joined directly.
                // The block after the file read rebuilds this path.
                global::brariVel.ThisAddIn.LGPUserInterface = global::brariVel.ThisAddIn.LGPMasters + global::brariVel.ThisAddIn.uPrefCollectionFile + @"Preferences\UserInterface.txt";
                ControlCollectionValue = @"12.)" + global::brariVel.ThisAddIn.uPrefCollectionFile;
                // GetKeyPhrase reads from HKEY_LM_Path, so it must follow the line that assigns
                // that path. Its result keys the Simple3Des used for every decryption below.
                PrwString3 = GetKeyPhrase();
                oSimple3Des3 = new Simple3Des(PrwString3);
				LocVersion = Strings.Split(((Microsoft.Office.Interop.Word._Application)global::WordAddIn.Core.WordMacros.WordApplication).Build, ".", -1, CompareMethod.Binary);
				global::brariVel.ThisAddIn.ActualVersion = ((Microsoft.Office.Interop.Word._Application)global::WordAddIn.Core.WordMacros.WordApplication).Version;
				// The value stays "12.0" only for Word 12.0 whose third build part is below 10827,
				// and otherwise becomes "15". For example, build "12.0.6425.1000" gives "6425", so
				// "12.0" is kept. Version "16.0" gives "15". A build string with fewer than three
				// parts throws, which ends in the catch.
				if (!((Operators.CompareString(global::brariVel.ThisAddIn.ActualVersion, "12.0", false) == 0) & (Conversions.ToDouble(LocVersion[2]) < 10827.0)))
				{
					global::brariVel.ThisAddIn.ActualVersion = "15";
				}
				// The version string is stored encrypted under WordVersion with the same key.
				encryptedVersion = oSimple3Des3.EncryptData(ActualVersion);
				global::RegistryAccess.Registry.SetValue(global::brariVel.ThisAddIn.HKEY_CU_Path, "WordVersion", encryptedVersion);
                // The registry value names in these reads are used as they stand. Each value read
                // is decrypted with the key loaded above.
                global::brariVel.ThisAddIn.ValidKeyPrefix = oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1Q1vpL↨↑LjS4fi", null)));
                // PrwString3 now holds a decrypted value rather than the key phrase. The
                // Simple3Des instance keeps its own key.
                PrwString3 = oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_Path, @" 9N1k179⌂w5sfl17Zg", null)));
                macAddr = oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_Path, @" 9Nk&ts↕9m13↓6ws6", null)));
                // For example, with decrypted parts A and B, PrdPref becomes "Preferences" + A +
                // "\" + B + "\".
                global::brariVel.ThisAddIn.PrdPref = global::brariVel.ThisAddIn.PrdPref + PrwString3 + @"\" + macAddr + @"\";
                global::brariVel.ThisAddIn.ControlPdValue = @" Ctrl01_PD" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1y5`↔U9j9EP15z 'J▬↓ tdcDN↓5S4", null)));
                global::brariVel.ThisAddIn.ControlSerialValue = @" Ctrl02_SN" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1t16o 0o%f'Ss)", null)));
                global::brariVel.ThisAddIn.ControlActivationValue = @" Ctrl03_AT" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1tavxk5M6% 6Tnk", null)));
                global::brariVel.ThisAddIn.ControlPublisherValue = @" Ctrl04_PB" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1tap8D s%p↕S5s", null)));
                global::brariVel.ThisAddIn.ControlCopyrightValue = @"03.)" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1tct4 3%c▬ypo", null)));
                global::brariVel.ThisAddIn.ControlStateValue = @" Ctrl06_ST" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1csjrH4se& Cy7b", null)));
                global::brariVel.ThisAddIn.ControlOsValue = @" Ctrl07_OS" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1c↓t8w t12es0uz", null)));
                global::brariVel.ThisAddIn.ControlWordValue = @" Ctrl08_WD" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1ds~12l 3pk9c9", null)));
                global::brariVel.ThisAddIn.ControlPowerPointValue = @" Ctrl09_PP" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1dqz1█ 93ps64m", null)));
                global::brariVel.ThisAddIn.ControlExcelValue = @" Ctrl10_XL" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1ds1s2 ▼2 Vyrl↓8", null)));
                global::brariVel.ThisAddIn.ControlOutlookValue = @" Ctrl11_OL" + oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1d њ33s135zM1a8p▼$", null)));
                global::brariVel.ThisAddIn.OfficeVersion = oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 11AjbO▬↔6oft1q7cv", null)));
                global::brariVel.ThisAddIn.zLicense = oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1ds1s2 ▼2 Vyrl↓8", null)));
                global::brariVel.ThisAddIn.zActivated = oSimple3Des3.DecryptData(Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_CF_Path, @" 9N1d њ33s135zM1a8p▼$", null)));
				// When the preferences file is absent, every uPref field keeps its default and
				// LGPUserInterface keeps the value built above.
				if (File.Exists(global::brariVel.ThisAddIn.LGPMasters + global::brariVel.ThisAddIn.LGPDefault + global::brariVel.ThisAddIn.gPrefFile))
				{
					// Each line whose first four characters match a known prefix sets one field
					// from the rest of the line. For example, "04.)MM-yy" sets uPrefRevDate to
					// "MM-yy". A later line with the same prefix overwrites an earlier one, and
					// any other line is ignored.
					foreach (string wPrefString3 in File.ReadAllLines(global::brariVel.ThisAddIn.LGPMasters + global::brariVel.ThisAddIn.LGPDefault + global::brariVel.ThisAddIn.gPrefFile))
					{
						if (wPrefString3.StartsWith(@"01.)"))
						{
							global::brariVel.ThisAddIn.uPrefSlideSize = wPrefString3.Remove(0, 4);
						}
						else if (wPrefString3.StartsWith(@"02.)"))
						{
							global::brariVel.ThisAddIn.uPrefSlideFrame = wPrefString3.Remove(0, 4);
						}
						else if (wPrefString3.StartsWith(@"03.)"))
						{
							global::brariVel.ThisAddIn.uPrefCopyright = wPrefString3.Remove(0, 4);
						}
						else if (wPrefString3.StartsWith(@"04.)"))
						{
							global::brariVel.ThisAddIn.uPrefRevDate = wPrefString3.Remove(0, 4);
						}
						else if (wPrefString3.StartsWith(@"05.)"))
						{
							global::brariVel.ThisAddIn.uPreflogoFile = wPrefString3.Remove(0, 4);
						}
						else if (wPrefString3.StartsWith(@"06.)"))
						{
							global::brariVel.ThisAddIn.uPrefSaveFile = wPrefString3.Remove(0, 4);
						}
						else if (wPrefString3.StartsWith(@"07.)"))
						{
							global::brariVel.ThisAddIn.uPrefUpdates = wPrefString3.Remove(0, 4);
						}
						else if (wPrefString3.StartsWith(@"10.)"))
						{
							global::brariVel.ThisAddIn.uPrefCol2Hding = wPrefString3.Remove(0, 4);
						}
						else if (wPrefString3.StartsWith("11.)"))
						{
							global::brariVel.ThisAddIn.uPrefCol3Hding = wPrefString3.Remove(0, 4);
						}
						else if (wPrefString3.StartsWith("12.)"))
						{
							global::brariVel.ThisAddIn.uPrefCollectionFile = wPrefString3.Remove(0, 4);
						}
					}

					// Rebuilt after reading, with a backslash added before Preferences. For a
					// collection value "C", this gives LGPMasters +
					// "C\Preferences\UserInterface.txt".
					global::brariVel.ThisAddIn.LGPUserInterface = global::brariVel.ThisAddIn.LGPMasters + global::brariVel.ThisAddIn.uPrefCollectionFile + @"\Preferences\UserInterface.txt";
				}
			}
			catch (Exception ex)
			{
				// Shows the error and returns. Fields assigned before the failure keep their new
				// values, and the rest keep their earlier ones.
				ProjectData.SetProjectError(ex);
				Exception exception = ex;
				Interaction.MsgBox("LoadVariables Progs :" + exception.Message, MsgBoxStyle.Exclamation, global::brariVel.ThisAddIn.LGPVersion);
				Information.Err().Clear();
				ProjectData.ClearProjectError();
			}
		}
		
		/// <summary>
		/// Makes sure the user's master, preferences, work and template folders exist, copying
		/// missing items from the installed Masters folder. It returns true only when every step
		/// completes. Any exception shows a message naming LGPMasters and returns false.
		/// </summary>
		public bool MasterFilesOk()
		{
			bool result = false;
			try
			{
				if (!Directory.Exists(global::brariVel.ThisAddIn.LGPMasters))
				{
					Directory.CreateDirectory(global::brariVel.ThisAddIn.LGPMasters);
				}
				// The default collection folder is copied whole from the installed masters only
				// when the user has no copy. An existing copy is left as it is.
				if (!Directory.Exists(global::brariVel.ThisAddIn.LGPMasters + global::brariVel.ThisAddIn.LGPDefault))
				{
					Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(global::brariVel.ThisAddIn.ProfileMasterPath + global::brariVel.ThisAddIn.LGPDefault, global::brariVel.ThisAddIn.LGPMasters + global::brariVel.ThisAddIn.LGPDefault);
				}
				// The preferences file is copied only when it is missing. CreateDirectory does
				// nothing when the folder already exists.
				if (!File.Exists(global::brariVel.ThisAddIn.LGPMasters + @"Preferences\ControlFreakPrefs.chs"))
				{
					Directory.CreateDirectory(global::brariVel.ThisAddIn.LGPMasters + @"Preferences\");
					File.Copy(global::brariVel.ThisAddIn.ProfileMasterPath + @"Preferences\ControlFreakPrefs.chs", global::brariVel.ThisAddIn.LGPMasters + @"Preferences\ControlFreakPrefs.chs");
				}
				if (!Directory.Exists(global::brariVel.ThisAddIn.selledorDirectory))
				{
					Directory.CreateDirectory(global::brariVel.ThisAddIn.selledorDirectory);
				}
				// A null or empty save location defaults to selledorDirectory.
				if (Operators.CompareString(global::brariVel.ThisAddIn.uPrefSaveFile, null, false) == 0)
				{
					global::brariVel.ThisAddIn.uPrefSaveFile = global::brariVel.ThisAddIn.selledorDirectory;
				}
				// Both templates are copied only when the template folder is new. If the folder
				// exists without the files, nothing is copied.
				if (!Directory.Exists(global::brariVel.ThisAddIn.LGPTemplate))
				{
					Directory.CreateDirectory(global::brariVel.ThisAddIn.LGPTemplate);
					File.Copy(global::brariVel.ThisAddIn.pfTemplates + global::brariVel.ThisAddIn.LGProTemplate, global::brariVel.ThisAddIn.LGPTemplate + global::brariVel.ThisAddIn.LGProTemplate);
					File.Copy(global::brariVel.ThisAddIn.pfTemplates + global::brariVel.ThisAddIn.SGProTemplate, global::brariVel.ThisAddIn.LGPTemplate + global::brariVel.ThisAddIn.SGProTemplate);
				}
				result = true;
			}
			catch (Exception exception)
			{
				ProjectData.SetProjectError(exception);
				MessageBox.Show(global::App.Resources.Resources2.MasterFilesErrorText() + "\r" + global::brariVel.ThisAddIn.LGPMasters, global::brariVel.ThisAddIn.LGPVersion, MessageBoxButtons.OK, MessageBoxIcon.Exclamation);
				result = false;
				ProjectData.ClearProjectError();
			}
			return result;
		}
		
		/// <summary>
		/// Reads the LicensePath value from HKEY_LM_Path and decrypts it with a fixed phrase. The
		/// result is the key LoadVariables uses for the other values, so HKEY_LM_Path must already
		/// be set.
		/// </summary>
		private string GetKeyPhrase()
		{
			Simple3Des oSimple3Des3 = new Simple3Des("0G7uFmD4313974▲4V_");
			string wrdVersionString = Conversions.ToString(global::RegistryAccess.Registry.GetValue(global::brariVel.ThisAddIn.HKEY_LM_Path, "LicensePath", null));
			string strPrw4 = oSimple3Des3.DecryptData(wrdVersionString);
			wrdVersionString = null;
			return strPrw4;
		}
		
		/// <summary>
		/// Called by the Shutdown handler, and has no body.
		/// </summary>
		private void UnloadAddIn()
		{
		}
		
		/// <summary>
		/// Demands file permissions on the roaming, common and local application-data folders, then
		/// registry read permission on the Word preferences key. The first failed demand shows a
		/// critical message and returns false. True means all four passed.
		/// </summary>
		public bool AccessPrivilegeOK()
		{
			bool result;
			FileIOPermission prduAcc;
			FileIOPermission CACLevelAcc;
			FileIOPermission ALMLevelAcc;
			RegistryPermission RegkeyPermImpr;
			// Starts with Read on the folder, then adds Read and Write for the same folder.
			prduAcc = new FileIOPermission(FileIOPermissionAccess.Read, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData));
			prduAcc.AddPathList(FileIOPermissionAccess.Read | FileIOPermissionAccess.Write, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData));
			try
			{
				prduAcc.Demand();
			}
			catch (System.Exception objException)
			{
				ProjectData.SetProjectError(objException);
				System.Exception exception = objException;
				Interaction.MsgBox(global::App.Resources.Resources2.LocalizedText6944() + "\r" + exception.Message, MsgBoxStyle.Critical, LGPVersion);
				result = false;
				ProjectData.ClearProjectError();
				return result;
			}
			CACLevelAcc = new FileIOPermission(FileIOPermissionAccess.Read, Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData));
			CACLevelAcc.AddPathList(FileIOPermissionAccess.Read | FileIOPermissionAccess.Write, Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData));
			try
			{
				CACLevelAcc.Demand();
			}
			catch (System.Exception objException2)
			{
				ProjectData.SetProjectError(objException2);
				System.Exception exception2 = objException2;
				Interaction.MsgBox(global::App.Resources.Resources2.LocalizedText6944() + "\r" + exception2.Message, MsgBoxStyle.Critical, LGPVersion);
				result = false;
				ProjectData.ClearProjectError();
				return result;
			}
			ALMLevelAcc = new FileIOPermission(FileIOPermissionAccess.Read, Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData));
			ALMLevelAcc.AddPathList(FileIOPermissionAccess.Read | FileIOPermissionAccess.Write, Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData));
			try
			{
				ALMLevelAcc.Demand();
			}
			catch (System.Exception objException3)
			{
				ProjectData.SetProjectError(objException3);
				System.Exception exception3 = objException3;
				Interaction.MsgBox(global::App.Resources.Resources2.LocalizedText6944() + "\r" + exception3.Message, MsgBoxStyle.Critical, LGPVersion);
				result = false;
				ProjectData.ClearProjectError();
				return result;
			}
			// Uses pririNoWrdPref, which the static constructor and LoadVariables build from
			// HKEY_CU_Path.
			RegkeyPermImpr = new RegistryPermission(RegistryPermissionAccess.Read, pririNoWrdPref);
			try
			{
				RegkeyPermImpr.Demand();
			}
			catch (System.Exception objException4)
			{
				ProjectData.SetProjectError(objException4);
				System.Exception exception4 = objException4;
				Interaction.MsgBox(global::App.Resources.Resources2.LocalizedText6944() + "\r" + exception4.Message, MsgBoxStyle.Critical, LGPVersion);
				result = false;
				ProjectData.ClearProjectError();
				return result;
			}
			result = true;
			return result;
		}
		
		private void Application_DocumentBeforeSave(Microsoft.Office.Interop.Word.Document mydoc, ref bool covermodified, ref bool finalmodified)
		{
		}
		
		/// <summary>
		/// This runs only after a successful load. When the opened document holds a non-empty value
		/// for the variable, that value is stored as SavedDocumentName.
		/// </summary>
		private void Application_DocumentOpen(Microsoft.Office.Interop.Word.Document mydoc)
		{
            if (Ribbon1.addinLoadedOk)
			{
				String saveDocName = "";
				Microsoft.Office.Interop.Word.Document actDoc = mydoc;
				// The value is read once to test that it is not empty. It is then read again into
				// SavedDocumentName.
				if (Operators.CompareString(global::WordAddIn.Core.WordMacros.GetVariableValue(ref saveDocName, ref actDoc), "", false) != 0)
				{
					// Both arguments are passed by ref, so they are reset to give the second call
					// the same inputs as the first.
					saveDocName = "";
					actDoc = mydoc;
					global::WordAddIn.Core.WordMacros.SavedDocumentName = global::WordAddIn.Core.WordMacros.GetVariableValue(ref saveDocName, ref actDoc);
				}
			}
		}
		
		/// <summary>
		/// Office asks for this object to build the ribbon. Ribbon1 also holds the static
		/// addinLoadedOk and appVersionUpdate flags that LoadAddIn sets.
		/// </summary>
		protected override Microsoft.Office.Core.IRibbonExtensibility CreateRibbonExtensibilityObject()
		{
			return new global::brariVel.Ribbon1();
		}
		
		private void ThisAddIn_Startup(object sender, System.EventArgs e)
		{
			// The whole load sequence runs from here, and errors are handled inside LoadAddIn.
			LoadAddIn();
		}
		
		private void ThisAddIn_Shutdown(object sender, System.EventArgs e)
		{
			UnloadAddIn();
		}
		
		#region VSTO generated code
		
		/// <summary>
		/// Required method for Designer support - do not modify
		/// the contents of this method with the code editor.
		/// </summary>
		private void InternalStartup()
        {
            // Connects the Startup and Shutdown events to the handlers above, which run LoadAddIn
            // and UnloadAddIn.
            this.Startup += new System.EventHandler(this.ThisAddIn_Startup);
			this.Shutdown += new System.EventHandler(this.ThisAddIn_Shutdown);
		}
		#endregion
	}
}
