' Stand-in for Word's object model: Application, Selection, windows, options and the small application objects.
Namespace Microsoft.Office.Interop.Word

    Public Interface _Application
    End Interface

    ''' <summary>The Word application: its open documents (the active one last activated), options and events.</summary>
    Public Class Application
        Implements _Application

        Friend ReadOnly DocList As New List(Of Document)
        Friend ActiveDoc As Document
        Friend NewCount As Integer

        Public Event DocumentOpen(ByVal Doc As Document)
        Public Event DocumentBeforeSave(ByVal Doc As Document, ByRef SaveAsUI As Boolean, ByRef Cancel As Boolean)

        Public Sub New()
            NormalTemplate = New Template(IO.Path.Combine(Options.DefaultFilePath(WdDefaultFilePath.wdUserTemplatesPath), "Normal.dotm"))
        End Sub

        Friend Sub RaiseOpen(ByVal d As Document)
            RaiseEvent DocumentOpen(d)
        End Sub

        Friend Sub RaiseBeforeSave(ByVal d As Document, ByRef asUi As Boolean, ByRef cancel As Boolean)
            RaiseEvent DocumentBeforeSave(d, asUi, cancel)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        ''' <summary>
        ''' Fixed, whichever Office is installed, whereas Word reports its own version.
        ''' </summary>
        Public ReadOnly Property Version As String = "16.0"
        Public Property ScreenUpdating As Boolean = True
        Public Property UserName As String = Environment.UserName
        Public ReadOnly Property Options As New Options
        Public ReadOnly Property Browser As New Browser
        Public ReadOnly Property AutoCorrect As New AutoCorrect
        Public ReadOnly Property LanguageSettings As New LanguageSettings
        Public ReadOnly Property Languages As New Languages
        Public ReadOnly Property NormalTemplate As Template

        Public ReadOnly Property Documents As Documents
            Get
                Return New Documents(Me)
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As Document
            Get
                If ActiveDoc Is Nothing Then Throw New System.Runtime.InteropServices.COMException("This command is not available because no document is open.")
                Return ActiveDoc
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return If(ActiveDoc Is Nothing, Nothing, ActiveDoc.Sel)
            End Get
        End Property

        Public ReadOnly Property ActiveWindow As Window
            Get
                Return ActiveDocument.ActiveWindow
            End Get
        End Property

        ''' <summary>The document windows. (No class named Windows: in the add-in's files that import this
        ''' namespace, Windows.Forms must still mean System.Windows.Forms.)</summary>
        Public ReadOnly Property Windows As Coll(Of Window)
            Get
                ' One window per open document, its ActiveWindow; in Word a document can have
                ' several windows, each of them listed.
                Return New Coll(Of Window)(DocList.Select(Function(d) d.ActiveWindow).ToList())
            End Get
        End Property

        Public ReadOnly Property Dialogs As Dialogs
            Get
                Return New Dialogs(Me)
            End Get
        End Property

        Public Function FileDialog(ByVal FileDialogType As Microsoft.Office.Core.MsoFileDialogType) As Microsoft.Office.Core.FileDialog
            Return New Microsoft.Office.Core.FileDialog(FileDialogType)
        End Function

        ''' <summary>
        ''' Does nothing, as no window is drawn here; Word redraws the screen.
        ''' </summary>
        Public Sub ScreenRefresh()
        End Sub

        Public Function InchesToPoints(ByVal Inches As Single) As Single
            Return Inches * 72
        End Function

    End Class

    ''' <summary>The selection of a document: a range that Select, Find and the keyboard moves set.</summary>
    Public Class Selection
        Inherits Range
        Friend LastFind As Find
        Friend ShapeSel As List(Of Shape)

        Friend Sub New(ByVal d As Document)
            MyBase.New(d.Story, 0, 0)
        End Sub

        Friend Sub MoveTo(ByVal st As Story, ByVal a As Integer, ByVal b As Integer)
            If st IsNot Me.St Then
                Me.St = st
                st.Track(Me)
            End If
            ShapeSel = Nothing
            SetSpan(a, b)
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(St, S, E)
            End Get
        End Property

        Public ReadOnly Property Type As WdSelectionType
            Get
                If ShapeSel IsNot Nothing AndAlso ShapeSel.Count > 0 Then Return WdSelectionType.wdSelectionShape
                If E = S Then Return WdSelectionType.wdSelectionIP
                If E = S + 1 AndAlso St.Chars(S).Shape IsNot Nothing Then Return WdSelectionType.wdSelectionInlineShape
                Return WdSelectionType.wdSelectionNormal
            End Get
        End Property

        Public Shadows ReadOnly Property ShapeRange As ShapeRange
            Get
                If ShapeSel IsNot Nothing Then Return New ShapeRange(ShapeSel)
                Return MyBase.ShapeRange
            End Get
        End Property

        ''' <summary>Moves to the start of the story (the add-in asks for no other unit).</summary>
        Public Function HomeKey(ByVal Unit As Object) As Integer
            ' Unit is ignored and 0 is always returned, whereas Word returns how many characters
            ' the selection moved.
            SetSpan(0, 0)
            ShapeSel = Nothing
            Return 0
        End Function
    End Class

    Public Class View
        Public Property Type As WdViewType = WdViewType.wdPrintView
        Public Property ShowAll As Boolean
        Public Property ShowBookmarks As Boolean
        Public Property ShowFieldCodes As Boolean
        Public Property TableGridlines As Boolean = True
        Public Property FieldShading As WdFieldShading = WdFieldShading.wdFieldShadingWhenSelected
    End Class

    Public Class Window
        Friend Sub New(ByVal d As Document)
        End Sub

        Public ReadOnly Property View As New View
        Public Property WindowState As WdWindowState = WdWindowState.wdWindowStateMaximize

    End Class

    ''' <summary>Application options. File paths default to the user's folders.</summary>
    Public Class Options
        Private ReadOnly paths As New Dictionary(Of Integer, String)

        Public Property DefaultFilePath(ByVal Path As WdDefaultFilePath) As String
            Get
                If Not paths.ContainsKey(Path) Then
                    Select Case Path
                        Case WdDefaultFilePath.wdDocumentsPath : paths(Path) = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
                        Case WdDefaultFilePath.wdUserTemplatesPath : paths(Path) = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "Microsoft", "Templates")
                    End Select
                End If
                ' A kind other than documents or user templates that was never set is not in the
                ' dictionary, so this throws KeyNotFoundException; Word gives a folder for each
                ' kind.
                Return paths(Path)
            End Get
            Set(ByVal v As String)
                paths(Path) = v
            End Set
        End Property

        Public Property LabelSmartTags As Boolean
        Public Property DefaultBorderLineStyle As WdLineStyle = WdLineStyle.wdLineStyleSingle
        Public Property DefaultBorderLineWidth As WdLineWidth = WdLineWidth.wdLineWidth050pt
        Public Property DefaultBorderColor As WdColor = WdColor.wdColorAutomatic
    End Class

    Public Class Browser
        Public Property Target As WdBrowseTarget = WdBrowseTarget.wdBrowsePage
    End Class

    Public Class AutoCorrect
        Public Property ReplaceText As Boolean = True
    End Class

    Public Class LanguageSettings
        Public ReadOnly Property LanguageID(ByVal Id As Microsoft.Office.Core.MsoAppLanguageID) As Integer
            Get
                ' Id is ignored: every kind gives the current UI culture's LCID, whereas Word
                ' answers per kind (install, user interface, help and so on).
                Return Globalization.CultureInfo.CurrentUICulture.LCID
            End Get
        End Property
    End Class

    Public Class Language
        Public ReadOnly Property ID As WdLanguageID
        Public ReadOnly Property Name As String
        Public ReadOnly Property NameLocal As String

        Friend Sub New(ByVal i As WdLanguageID, ByVal n As String, ByVal l As String)
            ID = i : Name = n : NameLocal = l
        End Sub
    End Class

    ''' <summary>The proofing languages Word knows (those of WdLanguageID here).</summary>
    Public Class Languages
        Inherits Coll(Of Language)

        Friend Sub New()
            MyBase.New(New List(Of Language))
            For Each id As WdLanguageID In [Enum].GetValues(GetType(WdLanguageID))
                If id = WdLanguageID.wdNoProofing Then
                    List.Add(New Language(id, "(no proofing)", "(no proofing)"))
                Else
                    Dim ci = Globalization.CultureInfo.GetCultureInfo(CInt(id))
                    ' Name gets the culture tag (such as en-US) and NameLocal the English name,
                    ' whereas Word gives language names in both, NameLocal in the user's language.
                    List.Add(New Language(id, ci.Name, ci.EnglishName))
                End If
            Next
        End Sub
    End Class

    ''' <summary>The built-in File Save As dialog, the one the add-in shows: the Office save dialog, then the active document saved there.</summary>
    Public Class Dialog
        Private ReadOnly app As Application

        Friend Sub New(ByVal a As Application)
            app = a
        End Sub

        Public Function Show() As Integer
            Dim fd As New Microsoft.Office.Core.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogSaveAs)
            fd.InitialFileName = app.ActiveDocument.FullName
            If fd.Show() <> -1 Then Return 0
            app.ActiveDocument.SaveAs2(fd.SelectedItems(1))
            Return -1
        End Function
    End Class

    Public Class Dialogs
        Private ReadOnly app As Application

        Friend Sub New(ByVal a As Application)
            app = a
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As WdWordDialog) As Dialog
            Get
                ' Index is ignored: every kind gives the File Save As dialog, whereas Word gives
                ' the one the index names.
                Return New Dialog(app)
            End Get
        End Property
    End Class

End Namespace
