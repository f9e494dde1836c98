' Stand-in for the Office shared library (Microsoft.Office.Core): the ribbon interfaces, the file dialog
' and the enumerations the add-in names. The file dialog shows real Windows Forms dialogs.

Namespace Microsoft.Office.Core

    Public Interface IRibbonExtensibility
        Function GetCustomUI(ByVal RibbonID As String) As String
    End Interface

    Public Interface IRibbonUI
        Sub Invalidate()
        Sub InvalidateControl(ByVal ControlID As String)
    End Interface

    Public Interface IRibbonControl
        ReadOnly Property Id As String
    End Interface

    ''' <summary>
    ''' Office also defines msoCTrue (1), msoTriStateMixed (-2) and msoTriStateToggle (-3), which
    ''' this stub lacks.
    ''' </summary>
    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
    End Enum

    ''' <summary>
    ''' Office also has msoFileDialogOpen (1), which this stub lacks; Show treats every type but
    ''' save-as and folder picker as an open-file dialog.
    ''' </summary>
    Public Enum MsoFileDialogType
        msoFileDialogSaveAs = 2
        msoFileDialogFilePicker = 3
        msoFileDialogFolderPicker = 4
    End Enum

    Public Enum MsoShapeType
        msoShapeTypeMixed = -2
        msoAutoShape = 1
        msoChart = 3
        msoFreeform = 5
        msoGroup = 6
        msoEmbeddedOLEObject = 7
        msoLine = 9
        msoLinkedPicture = 11
        msoPicture = 13
        msoPlaceholder = 14
        msoTextEffect = 15
        msoTextBox = 17
        msoTable = 19
        msoSmartArt = 24
    End Enum

    Public Enum MsoLineStyle
        msoLineSingle = 1
    End Enum

    Public Enum MsoPresetTextEffect
        msoTextEffect2 = 1
    End Enum

    Public Enum MsoAppLanguageID
        msoLanguageIDUI = 2
    End Enum

    ''' <summary>The add-in names only the type (a variable it gives no value).</summary>
    Public Enum MsoLanguageID
        msoLanguageIDNone = 0
    End Enum

    ''' <summary>The items a file dialog returns; 1-based like every Office collection.</summary>
    Public Class FileDialogSelectedItems
        Implements IEnumerable

        Friend ReadOnly List As New List(Of String)

        Public ReadOnly Property Count As Integer
            Get
                Return List.Count
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal Index As Integer) As String
            Get
                ' An index outside 1 to Count throws the list's ArgumentOutOfRangeException in
                ' this stub, where Office raises a COM error.
                Return List(Index - 1)
            End Get
        End Property

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    Public Class FileDialogFilter
        Public Property Description As String
        Public Property Extensions As String
    End Class

    Public Class FileDialogFilters
        Implements IEnumerable

        Friend ReadOnly List As New List(Of FileDialogFilter)

        Public Function Add(ByVal Description As String, ByVal Extensions As String, Optional ByVal Position As Object = Nothing) As FileDialogFilter
            Dim f As New FileDialogFilter With {.Description = Description, .Extensions = Extensions}
            If Position Is Nothing OrElse CInt(Position) > List.Count Then List.Add(f) Else List.Insert(CInt(Position) - 1, f)
            Return f
        End Function

        Public Sub Clear()
            List.Clear()
        End Sub

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return List.GetEnumerator()
        End Function
    End Class

    ''' <summary>
    ''' The Office file dialog, shown as a Windows Forms file or folder dialog. Show returns -1 when the
    ''' user picks, 0 on cancel.
    ''' </summary>
    Public Class FileDialog
        Public Sub New(ByVal Type As MsoFileDialogType)
            DialogType = Type
        End Sub

        Public ReadOnly Property DialogType As MsoFileDialogType
        Public Property Title As String = ""
        Public Property InitialFileName As String = ""
        Public Property AllowMultiSelect As Boolean
        Public ReadOnly Property SelectedItems As New FileDialogSelectedItems
        Public ReadOnly Property Filters As New FileDialogFilters

        Public Function Show() As Integer
            SelectedItems.List.Clear()
            If DialogType = MsoFileDialogType.msoFileDialogFolderPicker Then
                Using dlg As New FolderBrowserDialog
                    dlg.Description = Title
                    If IO.Directory.Exists(InitialFileName) Then dlg.SelectedPath = InitialFileName
                    If dlg.ShowDialog() <> DialogResult.OK Then Return 0
                    SelectedItems.List.Add(dlg.SelectedPath)
                End Using
            Else
                Dim dlg As Windows.Forms.FileDialog
                If DialogType = MsoFileDialogType.msoFileDialogSaveAs Then dlg = New SaveFileDialog Else dlg = New OpenFileDialog With {.Multiselect = AllowMultiSelect}
                Using fd As DialogSettings = New DialogSettings(dlg, Me)
                    If dlg.ShowDialog() <> DialogResult.OK Then Return 0
                    SelectedItems.List.AddRange(dlg.FileNames)
                End Using
            End If
            Return -1
        End Function

        ''' <summary>Carries the title, folder and filters over to the Windows Forms dialog.</summary>
        Private Class DialogSettings
            Implements IDisposable
            Private ReadOnly dlg As Windows.Forms.FileDialog

            Public Sub New(ByVal d As Windows.Forms.FileDialog, ByVal owner As FileDialog)
                dlg = d
                d.Title = owner.Title
                If IO.Directory.Exists(owner.InitialFileName) Then
                    d.InitialDirectory = owner.InitialFileName
                ElseIf owner.InitialFileName <> "" Then
                    d.InitialDirectory = IO.Path.GetDirectoryName(owner.InitialFileName)
                    d.FileName = IO.Path.GetFileName(owner.InitialFileName)
                End If
                Dim parts As New List(Of String)
                For Each f As FileDialogFilter In owner.Filters
                    parts.Add(f.Description & "|" & f.Extensions.Replace(",", ";").Replace(" ", ""))
                Next
                If parts.Count > 0 Then d.Filter = String.Join("|", parts)
            End Sub

            Public Sub Dispose() Implements IDisposable.Dispose
                dlg.Dispose()
            End Sub
        End Class
    End Class

End Namespace
