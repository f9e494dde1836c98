Imports Microsoft.VisualBasic.MyServices

Namespace brariVel
''' <summary>
''' Module that reads the licence state from the registry value Reg, written by an external wizard,
''' and maps it onto the three flags ProductIsLicensed, DemoMode and addinRegisteredOk.
''' </summary>
Module ProductActivation
    ''' <summary>
    ''' fso and drv are set only while ProductInit reads the drive serial and are released right
    ''' after. HDSerialNumber keeps the formatted serial.
    ''' </summary>
    Public fso As Object = Nothing
    Public drv As Object = Nothing
    Public HDSerialNumber As String = Nothing


    ''' <summary>
    ''' Starts the wizard executable from the folder stored in GCL_OnlinePath and blocks until it
    ''' exits, then reads Reg. A value of 0 means unlicensed demo and not registered. A value of 1,
    ''' 2 or 4 means licensed. A value of 8 means demo but registered. Any other value leaves the
    ''' flags unchanged. A missing Reg converts to 0.
    ''' </summary>
    Public Sub LaunchLicenseWizard()
        Process.Start(My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_LicPath, "GCL_OnlinePath", Nothing) & "DrataTro_QLM.exe").WaitForExit()
        Dim intActivation As Integer = My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_LicPath, "Reg", Nothing)
        Select Case intActivation
            Case 0
                ThisAddIn.ProductIsLicensed = False
                wrdDocs.DemoMode = True
                Ribbon1.addinRegisteredOk = False
            Case 1, 2, 4
                ThisAddIn.ProductIsLicensed = True
                wrdDocs.DemoMode = False
                Ribbon1.addinRegisteredOk = True
            Case 8
                ThisAddIn.ProductIsLicensed = False
                wrdDocs.DemoMode = True
                Ribbon1.addinRegisteredOk = True
            Case Else
        End Select
    End Sub

    ''' <summary>
    ''' Applies the stored licence state first. It then runs the wizard at most once per day,
    ''' storing the machine serial when it is not yet kept. The first run is handled apart, with a
    ''' help screen and a demo prompt.
    ''' </summary>
    Public Function ProductInit() As Boolean
        Dim datToday As String = (Date.Today.Date).ToShortDateString()
        Dim intActivation As Integer = My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_LicPath, "Reg", Nothing)
        Dim strFirstActivation As String = My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_Path, "RegFirst", Nothing)

        ' GetPword runs before the Try block, so a failure while reading or decrypting Q2 is not
        ' caught by the message-box handler below.
        Dim k As New Simple3Des(GetPword())

        Try


            Select Case intActivation
                Case 0
                    ThisAddIn.ProductIsLicensed = False
                    wrdDocs.DemoMode = True
                    Ribbon1.addinRegisteredOk = False
                Case 1, 2, 4
                    ThisAddIn.ProductIsLicensed = True
                    wrdDocs.DemoMode = False
                    Ribbon1.addinRegisteredOk = True
                Case 8
                    ThisAddIn.ProductIsLicensed = False
                    wrdDocs.DemoMode = True
                    Ribbon1.addinRegisteredOk = True
                Case Else
            End Select

            'Check if we updated today..if so done
            If datToday = My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_Path, "Date", Nothing) Then Return True

            'Is it OK to access machine information
            If Not Globals.ThisAddIn.AccessPrivilegeOK() Then Return False

            'We did not update today..do we have HD SN stored? If not, create
            If My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_Path, "Q3", Nothing) = Nothing Then
                ' Use the FileSystemObject method.
                fso = CreateObject("Scripting.FileSystemObject")
                ' The drive is taken from the first character of the first masters' path, which is
                ' why LoadVariables must run before this.
                drv = fso.Drives(ThisAddIn.zPfMstr(0).ToString)
                ' The first and last four hex digits are joined with a dash. For example, hex
                ' 1A2B3C4D gives 1A2B-3C4D. If the hex has fewer than eight digits the halves
                ' overlap, so ABCDE gives ABCD-BCDE.
                HDSerialNumber = Left(Hex(drv.SerialNumber), 4) & "-" & Right(Hex(drv. _
                    SerialNumber), 4)
                fso = Nothing
                drv = Nothing
                My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Path, "Q3", HDSerialNumber)
            End If

            ' MachineAddr is always read back from Q3, so a serial stored on an earlier day is
            ' reused.
            ThisAddIn.MachineAddr = My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_Path, "Q3", Nothing)
            k = Nothing

            ' The first-run path applies when RegFirst is missing or "0". It never writes Date, so
            ' the next call runs the wizard again.
            If String.IsNullOrEmpty(strFirstActivation) Or strFirstActivation = "0" Then
                Dim f As New frmHelp()
                f.Width = 1200
                f.Height = 600
                With f
                    .Text = My.Resources.frmFirstLoad_Help
                    .RichTextBox1.Text = My.Resources.frmFirstLoad_HelpText
                    .ShowDialog()
                End With
                My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Path, "RegFirst", 1)
                My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Path, "RegAct", 1)
                LaunchLicenseWizard()
                ' Reg 0 fails. Reg 8 shows the demo notice, and rejecting its terms resets
                ' RegFirst to 0 so the first-run path repeats. Every other value succeeds.
                If My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_LicPath, "Reg", Nothing) = 0 Then Return False
                If My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_LicPath, "Reg", Nothing) = 8 Then
                    Dim f1 As New frmDemoMsg
                    f1.ShowDialog()
                    If ThisAddIn.RejectedTerms Then
                        My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Path, "RegFirst", 0)
                        Return False
                    Else
                        Return True
                    End If
                End If
                Return True
            End If

            My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Path, "RegAct", 0)
            LaunchLicenseWizard()
            If My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_LicPath, "Reg", Nothing) = 0 Then Return False
            ' Date is written only after the wizard leaves a non-zero Reg, so a failed day is
            ' retried on the next call.
            My.Computer.Registry.SetValue(ThisAddIn.HKEY_CU_Path, "Date", (Date.Today.ToShortDateString()))
            Return True

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, ThisAddIn.ProductName)
            Return False
        End Try

    End Function
    ''' <summary>
    ''' Decrypts the registry value Q2 with a fixed key; the result keys the Simple3Des instance in
    ''' ProductInit.
    ''' </summary>
    Private Function GetPword() As String
        Dim k As New Simple3Des("<ENCRYPTION_KEY>")
        Dim aString As String = My.Computer.Registry.GetValue(ThisAddIn.HKEY_CU_Path, "Q2", Nothing)
        Dim decryptString As String = k.DecryptData(aString)

        aString = Nothing

        Return decryptString

    End Function


End Module
End Namespace
