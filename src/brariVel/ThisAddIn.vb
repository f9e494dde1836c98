' Sets up a Word add-in. Shared fields hold product names, registry key paths and folder paths
' that other code reads through ThisAddIn. Startup sets the UI culture, stores the Word
' application in Common.wApp and seeds the per-version registry key. LoadVariables reads
' Common.wApp, so it depends on Startup having succeeded, and it fills most of the fields that
' start as Nothing from the registry, Word's options and the Program Files (x86) folder. DocCreate
' attaches to or starts PowerPoint, gets a presentation from the user and then shows frmDocCreate.
' The remaining members keep one custom task pane per document window, supply the ribbon and
' automation objects, check folder access and pick up a document variable when a document opens.
Imports Word = Microsoft.Office.Interop.Word
Imports Office = Microsoft.Office.Core
Imports PowerPoint = Microsoft.Office.Interop.PowerPoint
Imports Microsoft.Office.Core
Imports System.Security.Permissions

Namespace brariVel
''' <summary>
''' Almost all state is Shared, so every form and module sees the same single copy whichever
''' instance it goes through.
''' </summary>
Public NotInheritable Class ThisAddIn
    Public Shared strCurFor As String


    ''' <summary>
    ''' Stays Nothing until LoadVariables builds it from Publisher, ProductName and ProductVersion.
    ''' </summary>
    Public Shared CommonSubPath As String = Nothing


#Region "AppNames"
    Public Shared Publisher As String = "CyvoZa"  'key #1
    Public Shared ProductName As String = "Scripter" 'key #2.  
    Public Shared LicenseName As String = "DrataTro"

    'hard code the version
    Public Shared ProductVersion As String = "5.0"
    Public Shared ProductTemplate As String = "Scripter5.dotx"
    Public Shared HandoutTemplate As String = "Scripter_PPTHandout.dotm"
    ''' <summary>
    ''' Shared fields are initialised in declaration order, so these derived names must stay below
    ''' ProductName and ProductVersion. Moved above them, they would be built from Nothing and come
    ''' out empty or partial.
    ''' </summary>
    Public Shared LGPVersion As String = ProductName
    Public Shared ALVOVOVersion As String = ProductName & " " & ProductVersion
    Public Shared ProEditorFile As String = "\Scripter\ScripterEditor.docm"

    'HKEY 
    Public Shared HKEY_CU As String = "HKEY_CURRENT_USER\Software\" & Publisher
    ''' <summary>
    ''' With the current values this is "HKEY_CURRENT_USER\Software\CyvoZa\Scripter\5.0". Changing
    ''' Publisher, ProductName or ProductVersion moves every registry key and folder built from
    ''' them.
    ''' </summary>
    Public Shared HKEY_CU_Prod As String = HKEY_CU & "\" & ProductName
    ''' <summary>
    ''' Startup creates and seeds this per-version key, and GetPword reads Q2 from it.
    ''' </summary>
    Public Shared HKEY_CU_Path As String = HKEY_CU & "\" & ProductName & "\" & ProductVersion
    ''' <summary>
    ''' Same shape as HKEY_CU_Path but built on LicenseName instead of ProductName.
    ''' </summary>
    Public Shared HKEY_CU_LicPath As String = HKEY_CU & "\" & LicenseName & "\" & ProductVersion
    Public Shared HKEY_CU_Office As String = "HKEY_CURRENT_USER\Software\Microsoft\Office\"
    Public Shared HKEY_CU_PPT As String = "\PowerPoint\Options"
#End Region

#Region "PublicVar"

    ''' <summary>
    ''' DORLETOR, OfficeAppNumber, PrdPref, UserDeskTop, LGPMasters, ALVOVOMasters and
    ''' ScripterTemplatePath get their values only in LoadVariables, so reading them before it runs
    ''' gives Nothing.
    ''' </summary>
    Public Shared DORLETOR As String = Nothing
    Public Shared LocalRegistry As String = Nothing
    Public Shared MasterRegistry As String = Nothing
    Public Shared OfficeAppNumber As String = Nothing
    Public Shared OfficeName As String = Nothing
    Public Shared OfficeVersion As String = Nothing
    Public Shared LGPMasters As String
    Public Shared ALVOVOMasters As String
    Public Shared ScripterTemplatePath As String
    Public Shared ActualVersion As String = Nothing
    Public Shared PrdPref As String = Nothing
    Public Shared UserDeskTop As String = Nothing

    Public Shared VersionNumber As String = Nothing

    Public Shared zWorkDoc As String = "selledorTemporaryWorkingDoc.docx"
    ''' <summary>
    ''' Evaluated once when the class is first used, so a later change to the user's Documents
    ''' folder is not picked up.
    ''' </summary>
    Public Shared MyDocs As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
    ''' <summary>
    ''' Ends in a backslash. LoadVariables uses it as the fallback for uPrefSaveFile.
    ''' </summary>
    Public Shared selledorDirectory As String = MyDocs & "\DORLETOR Scripter\"

    ''' <summary>
    ''' Set by LoadVariables to the MASTER folder under Program Files (x86). The pfMst and pfSupport
    ''' paths are built from it.
    ''' </summary>
    Public Shared zPfMstr As String = Nothing
    Public Shared sFile As String = "LGP Simple.docx"

    Public Shared MachineAddr As String = Nothing

    Public Shared pfMstBase As String = Nothing

    Public Shared pfMstUser As String = Nothing


    Public Shared pfMstWork As String = Nothing

    Public Shared pfLibrarian As String = Nothing
    Public Shared pfSupport As String = Nothing
    Public Shared pfMstDefault As String = Nothing
    ''' <summary>
    ''' Computed from the resource when the class loads, then recomputed the same way in
    ''' LoadVariables, which by then runs under the UI culture Startup set.
    ''' </summary>
    Public Shared LGPDefault As String = My.Resources.pane_Collection_Default & "\"

    ''' <summary>
    ''' Points to the same folder as zPfMstr, i.e. Program Files (x86) plus CommonSubPath plus
    ''' "MASTER\", with the logo file name added. It does not wait for LoadVariables.
    ''' </summary>
    Public Shared uPreflogoFile As String = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) & "\" & ThisAddIn.Publisher & "\" & ThisAddIn.ProductName & "\" & ThisAddIn.ProductVersion & "\MASTER\DORLETOR_Logo.JPG"

    Public Shared uPrefCopyright As String = ""
    ''' <summary>
    ''' These preferences are the strings "Yes" and "No", not Booleans, so any test must compare
    ''' against those exact strings.
    ''' </summary>
    Public Shared uPrefSlideFrame As String = "No"
    Public Shared uPrefRevDate As String = "Yes"
    ''' <summary>
    ''' If still Nothing when LoadVariables runs, it is set to selledorDirectory.
    ''' </summary>
    Public Shared uPrefSaveFile As String = Nothing
    Public Shared ProductIsLicensed As Boolean
    Public Shared RejectedTerms As Boolean = False
    Public Shared ClkedSaveAs As Boolean = False
    Public Shared ClkedSave As Boolean = False
    Public Shared ClkedNbrList As Boolean = False
    Public Shared UserTemplates As String = String.Empty
#End Region

    Public Sub DocCreate()
        Dim MyDocs As String = System.Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)

        Try
            ' Minimising every window before PowerPoint is brought up leaves the PowerPoint window
            ' and its dialogs in front.
            Dim shell As New Shell32.Shell
            shell.MinimizeAll()

            Dim PPT As PowerPoint.Application
            Dim PptNotOpened As Boolean = False
            ' If a POWERPNT process exists, the add-in attaches to the running instance instead of
            ' starting a second one. It is minimised so that only the chosen presentation's window
            ' is restored later.
            If Process.GetProcessesByName("POWERPNT").Count > 0 Then
                PPT = CType(Runtime.InteropServices.Marshal.GetActiveObject("PowerPoint.Application"), PowerPoint.Application)
                PPT.Visible = True
                PPT.WindowState = PowerPoint.PpWindowState.ppWindowMinimized
            Else : PPT = New PowerPoint.Application
                PptNotOpened = True
                PPT.Visible = True
            End If
            ' Only an instance that was already running can have open presentations to offer, so a
            ' new instance goes straight to the file picker.
            If PptNotOpened = False Then


                Dim objFrmTarget As New frmFileIsOpen
                ' Cleared before the dialog so that a choice from an earlier call is not reused.
                ' frmFileIsOpen is expected to set existingPPT or bErr, and both are read once the
                ' dialog closes.
                frmPPT.existingPPT = Nothing
                Dim objPresentation As PowerPoint.Presentation
                For Each objPresentation In PPT.Presentations
                    objFrmTarget.ListBox1.Items.Add(objPresentation.Name)
                Next
                objFrmTarget.ShowDialog()

                ' bErr is reset before returning. Otherwise the next call would also end here.
                If frmPPT.bErr = True Then
                    frmPPT.bErr = False
                    Exit Sub
                End If
                ' The chosen name indexes Presentations directly, and frmDocCreate opens without
                ' the file picker. If nothing was chosen, control falls through to the picker even
                ' though PowerPoint was already running.
                If frmPPT.existingPPT <> Nothing Then
                    objPresentation = PPT.Presentations(frmPPT.existingPPT)
                    objPresentation.Application.Activate()
                    objPresentation.Windows(1).WindowState = PowerPoint.PpWindowState.ppWindowNormal
                    ' Pumps pending window messages so that the activation and restore take effect
                    ' before frmDocCreate appears.
                    System.Windows.Forms.Application.DoEvents()
                    Dim objForm As New frmDocCreate
                    objForm.Show()
                    Exit Sub
                End If
            End If
            Dim Dlg As Microsoft.Office.Core.FileDialog
            Dlg = PPT.FileDialog(Office.MsoFileDialogType.msoFileDialogFilePicker)
            Dlg.Title = "Open the PowerPoint File You Wish to Use"
            Dlg.InitialFileName = MyDocs
            Dlg.AllowMultiSelect = False
            ' Show returns 0 when the user cancels. PowerPoint is left open either way.
            If Dlg.Show = 0 Then
                Exit Sub
            Else
                ' Opens the single selected file not read-only and not untitled, so later saves go
                ' back to that file.
                Dim objPresentation As PowerPoint.Presentation = PPT.Presentations.Open(Dlg.SelectedItems.Item(1), MsoTriState.msoFalse, MsoTriState.msoFalse)
                objPresentation.Application.Activate()
                System.Windows.Forms.Application.DoEvents()
                ' Minimises everything again after activation, then restores only this
                ' presentation's window.
                shell.MinimizeAll()
                objPresentation.Windows(1).WindowState = PowerPoint.PpWindowState.ppWindowNormal
                Dim objForm As New frmDocCreate
                objForm.Show()
                Dlg = Nothing
                Exit Sub
            End If
        Catch ex As Exception
            ' Any COM or process failure ends in this message, and nothing is rethrown to the
            ' caller.
            MsgBox(My.Resources.frmPPTText3 & vbCr & ex.Message, vbCritical, ProductName)
        End Try
    End Sub

    Public Shared Function GetProductName() As String
        Return ProductName
    End Function

    Public Shared Function GetProductVersion() As String
        Return ProductVersion
    End Function

    Public Shared Function ShowHelp_FindList() As String
        Return My.Resources.Help_FindList
    End Function

    Public Sub pririNoAbout()
        Dim about As New frmAbout
        about.ShowDialog()
    End Sub


    Private Sub ThisAddIn_Startup() Handles Me.Startup
        Try


            ' Office reports its UI language as an LCID, so building a CultureInfo from it makes
            ' My.Resources strings follow Office's language. An LCID that .NET rejects throws, and
            ' the empty Catch then skips every later step, including setting Common.wApp.
            Dim langId As Integer = Globals.ThisAddIn.Application.LanguageSettings.LanguageID(Microsoft.Office.Core.MsoAppLanguageID.msoLanguageIDUI)
            Dim ci As System.Globalization.CultureInfo = New System.Globalization.CultureInfo(langId)
            System.Threading.Thread.CurrentThread.CurrentUICulture = ci

            ' Shared Word reference that LoadVariables and other code use instead of Globals.
            Common.wApp = Globals.ThisAddIn.Application


            ' Writes the option only when it is off, so an existing True setting is not rewritten.
            If Not Application.Options.LabelSmartTags Then
                Application.Options.LabelSmartTags = True
            End If



            ' On the first run for this version, the key is created and seeded. Date is set to
            ' yesterday in the current culture's short date format, RegFirst to 0, and Q1 and Q2
            ' to default values.
            If My.Computer.Registry.CurrentUser.OpenSubKey("Software\" & Publisher & "\" & ProductName & "\" & ProductVersion) Is Nothing Then
                My.Computer.Registry.CurrentUser.CreateSubKey("Software\" & Publisher & "\" & ProductName & "\" & ProductVersion)
                My.Computer.Registry.SetValue(HKEY_CU_Path, "Date", Date.Today.AddDays(-1).ToShortDateString)
                My.Computer.Registry.SetValue(HKEY_CU_Path, "RegFirst", 0)
                My.Computer.Registry.SetValue(HKEY_CU_Path, "Q1", "<Q1_DEFAULT_VALUE>")
                My.Computer.Registry.SetValue(HKEY_CU_Path, "Q2", "<Q2_DEFAULT_VALUE>")
            End If
            ' GetValue returns Nothing for a missing value, so a key that exists without Date gets
            ' the same seeding as a new key.
            If My.Computer.Registry.GetValue(HKEY_CU_Path, "Date", Nothing) = Nothing Then
                My.Computer.Registry.SetValue(HKEY_CU_Path, "Date", Date.Today.AddDays(-1).ToShortDateString)
                My.Computer.Registry.SetValue(HKEY_CU_Path, "RegFirst", 0)
                My.Computer.Registry.SetValue(HKEY_CU_Path, "Q1", "<Q1_DEFAULT_VALUE>")
                My.Computer.Registry.SetValue(HKEY_CU_Path, "Q2", "<Q2_DEFAULT_VALUE>")

            End If

            'null the 1st time it runs
            If String.IsNullOrEmpty(My.Computer.Registry.GetValue(HKEY_CU_Path, "AppVersion", Nothing)) Then
                ' Written only when AppVersion is missing or empty, so the first recorded assembly
                ' version is kept and later runs never overwrite it.
                My.Computer.Registry.SetValue(HKEY_CU_Path, "AppVersion", My.Application.Info.Version.ToString)
            End If

            ' Set to True again on every Word start.
            Ribbon1.FirstTimeRibbonClick = True
        Catch ex As Exception
        End Try

    End Sub

    Public Function LoadVariables() As Boolean
        Try
            ' Fixed value and not read from the running Word.
            OfficeAppNumber = "16.0"
            ' With the current values this is "\CyvoZa\Scripter\5.0\", and it joins directly onto
            ' the Program Files (x86) path.
            CommonSubPath = "\" & Publisher & "\" & ProductName & "\" & ProductVersion & "\"

            '              get the path of Word's home folder - the path at the word options

            Dim strPath = Common.wApp.Options.DefaultFilePath(Word.WdDefaultFilePath.wdDocumentsPath)
            ' Comparing a String to Nothing in VB is also True for an empty string, so an unset
            ' Word documents path falls back to My Documents.
            If strPath = Nothing Then
                strPath = (Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments))
            End If

            ' Read from the publisher-level key, not the per-version one, so every product version
            ' shares the chosen folder.
            Dim zPath As String = My.Computer.Registry.GetValue(HKEY_CU, "zPath", Nothing)

            ' Loops until zPath names an existing directory. If the stored folder has since been
            ' deleted, zPath is cleared and the user is asked again. Cancelling the folder picker
            ' leaves zPath Nothing, so Continue Do repeats the question and the loop ends only
            ' once a folder is accepted.
            Do
                If zPath = Nothing Then
                    If MsgBox(My.Resources.thisaddin_FoldersLocation & vbCr & vbCr & strPath & vbCr & vbCr & My.Resources.thisaddin_FolderLocation_Confirm, vbYesNo, My.Resources.cMsg_Initializing + " " + ProductName) = vbNo Then

                        '           else pick the place where you want FilePath put                    
                        Dim Dlg As FileDialog
                        Dlg = Common.wApp.FileDialog(Office.MsoFileDialogType.msoFileDialogFolderPicker)
                        Dlg.Title = My.Resources.frmPreferences_SelectFolder
                        Dlg.InitialFileName = (Environment.GetFolderPath(Environment.SpecialFolder.UserProfile))
                        Dlg.AllowMultiSelect = False
                        If Dlg.Show = 0 Then
                            ' Cancelling the picker keeps zPath Nothing, so the next pass asks the
                            ' same question again.
                            Continue Do
                        Else : zPath = Dlg.SelectedItems(1)
                            My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU, "zPath", zPath)

                        End If

                        Dlg = Nothing

                    Else : zPath = strPath
                        My.Computer.Registry.SetValue(HKEY_CU, "zPath", zPath)
                    End If
                    ' zLastPath is updated whenever a folder is chosen during this loop.
                    My.Computer.Registry.SetValue(HKEY_CU, "zLastPath", zPath)
                End If
                If IO.Directory.Exists(zPath) Then Exit Do
                zPath = Nothing
            Loop

            ' Guarantees a trailing backslash. For example "D:\Docs" becomes "D:\Docs\".
            If Not zPath.EndsWith("\") Then zPath = zPath & "\"
            ' Word's own documents path is filled in only when it is empty, never overwritten.
            If Common.wApp.Options.DefaultFilePath(Word.WdDefaultFilePath.wdDocumentsPath) = Nothing Then Common.wApp.Options.DefaultFilePath(Word.WdDefaultFilePath.wdDocumentsPath) = zPath

            ' Seeds zLastPath when a stored zPath skipped the prompt and no zLastPath exists yet.
            If My.Computer.Registry.GetValue(HKEY_CU, "zLastPath", Nothing) = Nothing Then My.Computer.Registry.SetValue(HKEY_CU, "zLastPath", zPath)

            ' Literal registry subpath. It does not follow Publisher.
            PrdPref = "Software\CyvoZa\"
            ' For example "C:\Program Files (x86)\CyvoZa\Scripter\5.0\MASTER\". All the pfMst
            ' paths below hang off this.
            zPfMstr = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86) & CommonSubPath & "MASTER\"

            UserDeskTop = Environment.GetFolderPath(Environment.SpecialFolder.Desktop) & "\"
            ' A Nothing from the registry here leads to an exception on EndsWith, which the Catch
            ' reports.
            UserTemplates = My.Computer.Registry.GetValue(HKEY_CU, "zUserTemplates", Nothing)

            If Not UserTemplates.EndsWith("\") Then UserTemplates += "\"

            LGPDefault = My.Resources.pane_Collection_Default & "\"
            ' Each folder is a subfolder of zPfMstr with a trailing backslash. For example
            ' pfMstUser is zPfMstr followed by "User\".
            pfMstDefault = zPfMstr & LGPDefault
            pfMstUser = zPfMstr & "User\"
            pfMstWork = zPfMstr & "Work Docs\"
            pfSupport = zPfMstr & "Support\"
            pfMstBase = zPfMstr & "Base Guidebooks\"

            DORLETOR = ThisAddIn.Publisher
            ' Removes the backslash added above, so ALVOVOMasters has none. For example "D:\Docs\"
            ' becomes "D:\Docs".
            zPath = Left(zPath, Len(zPath) - 1)
            ALVOVOMasters = zPath

            Replace(zPath, "\\", "\")

            ' DORLETOR_MasterPath must end in a backslash because "MASTER\" is appended directly.
            ' For example "D:\Lib\" gives "D:\Lib\MASTER\Templates\".
            LGPMasters = My.Computer.Registry.GetValue(HKEY_CU_Path, "DORLETOR_MasterPath", Nothing) & "MASTER\"
            ' Adds "Templates\" under LGPMasters.
            ScripterTemplatePath = LGPMasters & "Templates\"

            ' Collapses doubled backslashes, which can come from a registry value that already
            ' ends in two of them. For example "D:\Lib\\MASTER\Templates\" becomes
            ' "D:\Lib\MASTER\Templates\".
            ScripterTemplatePath = Replace(ScripterTemplatePath, "\\", "\")


            ' Only an unset preference is replaced, so a save folder chosen earlier in the session
            ' is kept.
            If ThisAddIn.uPrefSaveFile = Nothing Then
                ThisAddIn.uPrefSaveFile = ThisAddIn.selledorDirectory
            End If

            Return True
        Catch ex As Exception
            ' Shows the method name and the exception text. Word keeps running.
            MsgBox("ThisAddin_LoadVariables" & vbCr & ex.Message, vbExclamation, ThisAddIn.ProductName)
            Err.Clear()
        End Try
    End Function
    ''' <summary>
    ''' Reads the encrypted Q2 value from the per-version key that Startup seeds and returns it
    ''' decrypted with Simple3Des.
    ''' </summary>
    Private Function GetPword() As String

        Dim DES As New Simple3Des("<DES_KEY>")

        Dim givenPword As String = My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_Path, "Q2", Nothing)

        Dim pWord As String = DES.DecryptData(givenPword)

        givenPword = Nothing

        Return pWord
    End Function

    ''' <summary>Shows the scripting pane of the active document window, creating it there on first use.</summary>
    Public Sub ShowScriptingPane()
        Dim pane As Microsoft.Office.Tools.CustomTaskPane = Nothing
        ' Panes are matched by window, so each document window gets its own pane, and a second
        ' call reuses the one already made for that window.
        For Each p As Microsoft.Office.Tools.CustomTaskPane In CustomTaskPanes
            If p.Window Is Application.ActiveWindow Then
                pane = p
                Exit For
            End If
        Next
        ' The pane is created with ProductName as its title, and only for the active window.
        If pane Is Nothing Then pane = CustomTaskPanes.Add(New ScriptingPane, ProductName, Application.ActiveWindow)
        pane.Visible = True
    End Sub

    ''' <summary>Drops the pane whose control is being disposed.</summary>
    Public Sub RemoveDocLayoutTaskPane()
        ' Runs backwards so that RemoveAt does not shift entries that have not been checked yet.
        For i As Integer = CustomTaskPanes.Count - 1 To 0 Step -1
            If CustomTaskPanes(i).Control.IsDisposed Then CustomTaskPanes.RemoveAt(i)
        Next
    End Sub

    ''' <summary>Drops the task panes whose document window has closed.</summary>
    Public Sub RemoveOrphanedTaskPanes()
        ' Takes a snapshot of the currently open Word windows so each pane's window can be checked
        ' against it.
        Dim open As New List(Of Object)
        For Each w In Application.Windows
            open.Add(w)
        Next
        ' Same backward walk, so removals do not disturb the indices still to be checked.
        For i As Integer = CustomTaskPanes.Count - 1 To 0 Step -1
            If Not open.Contains(CustomTaskPanes(i).Window) Then CustomTaskPanes.RemoveAt(i)
        Next
    End Sub

    Private Sub ThisAddIn_Shutdown() Handles Me.Shutdown


    End Sub
    Protected Overrides Function CreateRibbonExtensibilityObject() As Microsoft.Office.Core.IRibbonExtensibility
        ' A new Ribbon1 is returned on each call.
        Return New Ribbon1()
    End Function

    Private utilities As AddInUtilities

    ''' <summary>
    ''' Creates AddInUtilities once on the first request and returns that same instance on every
    ''' later request, so all COM callers share one object.
    ''' </summary>
    Protected Overrides Function RequestComAddInAutomationService() As Object
        'return the existing object if it has already been instantiated 
        If utilities Is Nothing Then
            utilities = New AddInUtilities()
        End If
        Return utilities
    End Function
    Function AccessPrivilegeOK() As Boolean
        ' Each of the three checks asks for read and write on one folder: roaming app data, then
        ' common app data, then local app data. The first one that fails shows a message and
        ' returns False, and the folders after it are not checked.
        Dim MACH_right As New FileIOPermission(FileIOPermissionAccess.Read, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
        MACH_right.AddPathList(FileIOPermissionAccess.Read Or FileIOPermissionAccess.Write, Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData))
        Try
            MACH_right.Demand()
        Catch ex As Exception
            MsgBox(My.Resources.Error_WriteAccessDenied & vbCr & ex.Message, vbCritical, ProductName)
            Return False
        End Try

        Dim SHAR_APPS_right As New FileIOPermission(FileIOPermissionAccess.Read, Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData))
        SHAR_APPS_right.AddPathList(FileIOPermissionAccess.Read Or FileIOPermissionAccess.Write, Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData))
        Try
            SHAR_APPS_right.Demand()
        Catch ex As Exception
            MsgBox(My.Resources.Error_WriteAccessDenied & vbCr & ex.Message, vbCritical, ProductName)
            Return False
        End Try

        Dim USER_APPS_right As New FileIOPermission(FileIOPermissionAccess.Read, Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
        USER_APPS_right.AddPathList(FileIOPermissionAccess.Read Or FileIOPermissionAccess.Write, Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData))
        Try
            USER_APPS_right.Demand()
        Catch ex As Exception
            MsgBox(My.Resources.Error_WriteAccessDenied & vbCr & ex.Message, vbCritical, ProductName)
            Return False
        End Try
        Return True
    End Function


    Private Sub Application_DocumentBeforeSave(ByVal Doc As Microsoft.Office.Interop.Word.Document, ByRef SaveAsUI As Boolean, ByRef Cancel As Boolean) Handles Application.DocumentBeforeSave

    End Sub


    Private Sub Application_DocumentOpen(ByVal Doc As Microsoft.Office.Interop.Word.Document) Handles Application.DocumentOpen
        ' Document variables are ignored until the add-in has registered. An empty PririnoLinkList
        ' leaves the previous styString in place.
        If Ribbon1.addinRegisteredOk = False Then
            Exit Sub
        End If
        ' A non-empty PririnoLinkList variable is copied into Common.styString, which is shared
        ' across all open documents.
        If Not Common.getDocVariable("PririnoLinkList", Doc) = "" Then
            Common.styString = Common.getDocVariable("PririnoLinkList", Doc)
        End If
    End Sub

End Class
End Namespace
