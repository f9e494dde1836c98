Imports Office = Microsoft.Office.Core
Imports System.Reflection
Imports System.IO
Imports System.Runtime.InteropServices
Imports Microsoft.Office.Interop

Namespace brariVel
''' <summary>
''' Office calls the ribbon callbacks named in the ribbon XML through COM, which needs the class to
''' be COM-visible.
''' </summary>
<Runtime.InteropServices.ComVisible(True)>
Public Class Ribbon1
    Implements Office.IRibbonExtensibility

    ''' <summary>
    ''' This is Nothing until Ribbon_Load runs, so Ribbon_Reload and RibbonControl_Reload throw if
    ''' called earlier.
    ''' </summary>
    Public Shared MyRibbon As Office.IRibbonUI
    Private ribbon As Office.IRibbonUI
    Public Shared addinRegisteredOk As Boolean = False
    ''' <summary>
    ''' JobMayStart runs setup only while this is True and clears it only after setup succeeds.
    ''' </summary>
    Public Shared FirstTimeRibbonClick As Boolean = False

#Region "Ribbon UI"
    ''' <summary>
    ''' Load callback for the ribbon. It keeps the UI both per instance, for the Clk handlers, and
    ''' as a shared field, for the reload helpers.
    ''' </summary>
    Public Sub Ribbon_Load(ribbonUI As Office.IRibbonUI)
        Me.ribbon = ribbonUI
        MyRibbon = ribbonUI
    End Sub

    Public Sub Ribbon_Reload()
        MyRibbon.Invalidate()
    End Sub

    Public Sub RibbonControl_Reload(ByVal control As String)
        MyRibbon.InvalidateControl(control)
    End Sub
#End Region
#Region "CALL BACK CODE FUNCTIONS"
    ''' <summary>
    ''' Returns the strings "True" or "False". A Q4 of "0" gives "False" and leaves the flags alone.
    ''' A missing Q4 compares unequal to "0" and goes on. Reg is mapped as in LaunchLicenseWizard.
    ''' Reg 8 and any unlisted Reg give "True" through the function-name variable; for example, Q4
    ''' "1" with Reg 8 yields "True" in demo mode.
    ''' </summary>
    Public Function GetScripterTab(control As Microsoft.Office.Core.IRibbonControl) As String
        Dim intActivation As Integer = My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_LicPath, "Reg", Nothing)
        Dim strActivation As String = My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_Path, "Q4", Nothing)
        GetScripterTab = "False"

        If strActivation <> "0" Then
            GetScripterTab = "True"
            Select Case intActivation
                Case 0
                    ThisAddIn.ProductIsLicensed = False
                    wrdDocs.DemoMode = True
                    addinRegisteredOk = False
                    GetScripterTab = "False"
                    Return "False"
                Case 1, 2, 4
                    ThisAddIn.ProductIsLicensed = True
                    wrdDocs.DemoMode = False
                    addinRegisteredOk = True
                    GetScripterTab = "True"
                    Return "True"
                Case 8
                    ThisAddIn.ProductIsLicensed = False
                    wrdDocs.DemoMode = True
                    addinRegisteredOk = True
                    GetScripterTab = "True"
                Case Else
            End Select
        End If
    End Function

#End Region

#Region "Jobs"
    ''' <summary>
    ''' The first click of a session loads the working folders (the licence step reads the masters' drive from
    ''' them) and runs the licence step; until both succeed no job starts.
    ''' </summary>
    Friend Shared Function JobMayStart() As Boolean
        If FirstTimeRibbonClick Then
            If Not Globals.ThisAddIn.LoadVariables() Then Return False
            If Not ProductActivation.ProductInit() Then Return False
            ' The flag is cleared only after both steps succeed, so a failure in either runs both
            ' again on the next click.
            FirstTimeRibbonClick = False
        End If
        Return True
    End Function

    Public Sub DocCreate_Click(control As Office.IRibbonControl)
        ' Every job handler below checks JobMayStart first. Forms opened with Show return at once,
        ' while those opened with ShowDialog block the callback until they close.
        If JobMayStart() Then Globals.ThisAddIn.DocCreate()
    End Sub

    Public Sub ViewTags_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmViewTags
            f.Show()
        End If
    End Sub

    Public Sub PPTscript_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmScriptPPT
            f.Show()
        End If
    End Sub

    Public Sub ScriptingPane_Click(control As Office.IRibbonControl)
        If JobMayStart() Then Globals.ThisAddIn.ShowScriptingPane()
    End Sub

    Public Sub Update_Click(control As Office.IRibbonControl)
        If JobMayStart() Then Common.UpdateAllFields()
    End Sub

    Public Sub EdtRestartNbrs_Click(control As Office.IRibbonControl)
        If JobMayStart() Then TextTableFormatting.Pririno_RestartNbrs()
    End Sub

    Public Sub PasteUnformatted_Click(control As Office.IRibbonControl)
        If JobMayStart() Then TextTableFormatting.InsertUnformatted()
    End Sub

    Public Sub ShowIcons_Click(control As Office.IRibbonControl)
        If JobMayStart() Then wrdDocs.ShowIcons()
    End Sub

    Public Sub HideIcons_Click(control As Office.IRibbonControl)
        If JobMayStart() Then wrdDocs.HideIcons()
    End Sub

    Public Sub InsertSlides_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmPPT
            f.Show()
        End If
    End Sub

    Public Sub InsertPictures_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmPics
            f.ShowDialog()
        End If
    End Sub

    Public Sub SavePictures_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmPicSave
            f.ShowDialog()
        End If
    End Sub

    Public Sub ResizePictures_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmResize
            f.ShowDialog()
        End If
    End Sub

    Public Sub PictureLinks_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmLink
            f.Show()
        End If
    End Sub

    Public Sub Accessibility_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmAccessibility
            f.Show()
        End If
    End Sub

    Public Sub Counts_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmCounts
            f.ShowDialog()
        End If
    End Sub

    Public Sub EditorPref_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmEditorPref
            f.ShowDialog()
        End If
    End Sub

    Public Sub Extract_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmExtract
            f.Show()
        End If
    End Sub

    Public Sub FileDoctor_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmFileDoctor
            f.Show()
        End If
    End Sub

    Public Sub NewList_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmNewList
            f.Show()
        End If
    End Sub

    Public Sub ProImprove_Click(control As Office.IRibbonControl)
        If JobMayStart() Then
            Dim f As New frmProImprove
            f.ShowDialog()
        End If
    End Sub

    Public Sub About_Click(control As Office.IRibbonControl)
        ' About does not go through JobMayStart, so it works before the licence step has run.
        Globals.ThisAddIn.pririNoAbout()
    End Sub
#End Region

    ''' <summary>
    ''' GetObject returns Nothing for an unknown name instead of throwing, so the About image is
    ''' used only when the lookup or the conversion to Bitmap throws.
    ''' </summary>
    Public Function GetItemIcon(imageName As String) As Bitmap
        Try
            Return My.Resources.ResourceManager.GetObject(imageName)
        Catch ex As Exception
            Return My.Resources.ResourceManager.GetObject("About")
        End Try

    End Function

    Public Function GetItemLabel(control As Office.IRibbonControl) As String

        Try

            ' The key is built from the control Id; for example, Update_Button looks up
            ' rLbl_Update_Button. An unknown key yields Nothing instead of the fallback.
            Return My.Resources.ResourceManager.GetString("rLbl_" & control.Id)
        Catch ex As Exception
            Return My.Resources.ResourceManager.GetString("rLbl_Unknown")
        End Try
    End Function

    Public Function GetItemTip(control As Office.IRibbonControl) As String

        Try

            If control.Id = "" Then
                Return My.Resources.ResourceManager.GetString("")
            End If
            ' Three Ids map to rST_Pro keys; for example, Update_Button gives rST_ProUpdateFields.
            ' Any other Id uses "rST_" followed by the Id.
            Select Case control.Id
                Case "EdtAssignStyle_Button"
                    Return My.Resources.ResourceManager.GetString("rST_ProAssignStyle")
                Case "EdtRestartNbrs_Button"
                    Return My.Resources.ResourceManager.GetString("rST_ProRestartNbrs")
                Case "Update_Button"
                    Return My.Resources.ResourceManager.GetString("rST_ProUpdateFields")
                Case Else
            End Select


            Return My.Resources.ResourceManager.GetString("rST_" & control.Id)

        Catch ex As Exception
            Return My.Resources.ResourceManager.GetString("rLbl_Unknown")
        End Try
    End Function

    ''' <summary>
    ''' Sets the flag, refreshes the ribbon and leaves cancelDefault False, so Word still runs its
    ''' built-in Save As afterwards.
    ''' </summary>
    Public Sub ClkSaveAs(control As Microsoft.Office.Core.IRibbonControl, ByRef cancelDefault As Boolean)
        ThisAddIn.ClkedSaveAs = True
        ribbon.Invalidate()
        cancelDefault = False
    End Sub

    Public Sub ClkSave(control As Microsoft.Office.Core.IRibbonControl, ByRef cancelDefault As Boolean)
        ThisAddIn.ClkedSave = True
        ribbon.Invalidate()
        cancelDefault = False
    End Sub

    Public Sub ClkPicInsert(control As Microsoft.Office.Core.IRibbonControl, ByRef cancelDefault As Boolean)
        ribbon.Invalidate()
        cancelDefault = False
    End Sub

    ''' <summary>
    ''' cancelDefault is not assigned here, so Word's built-in command runs or not as the value
    ''' passed in decides.
    ''' </summary>
    Public Sub ClkNbrList(control As Microsoft.Office.Core.IRibbonControl, ByRef cancelDefault As Boolean)
        MsgBox("Click")
        ThisAddIn.ClkedNbrList = True
    End Sub

    Public Function ShowUpdate(control As Microsoft.Office.Core.IRibbonControl) As String
        ' The Boolean False converts to the string "False".
        Return False
    End Function

    ''' <summary>
    ''' Returns the same XML whatever ribbonID Word asks for.
    ''' </summary>
    Public Function GetCustomUI(ByVal ribbonID As String) As String Implements Office.IRibbonExtensibility.GetCustomUI

        Return GetResourceText("brariVel.Ribbon1.xml")
    End Function



    ''' <summary>
    ''' Finds the embedded resource by name, ignoring case, and reads it whole. It returns Nothing
    ''' when no name matches.
    ''' </summary>
    Private Shared Function GetResourceText(ByVal resourceName As String) As String
        Dim asm As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
        Dim resourceNames() As String = asm.GetManifestResourceNames()
        Dim i As Integer
        For i = 0 To resourceNames.Length - 1
            If String.Compare(resourceName, resourceNames(i), StringComparison.OrdinalIgnoreCase) = 0 Then
                Using sr As StreamReader = New StreamReader(asm.GetManifestResourceStream(resourceNames(i)))
                    If sr IsNot Nothing Then

                        Return sr.ReadToEnd()
                    End If
                End Using
            End If
        Next i
        Return Nothing
    End Function

End Class
End Namespace
