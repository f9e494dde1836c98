' Stand-in for Word's object model: Document and the collections that hang off it.
Namespace Microsoft.Office.Interop.Word

    ''' <summary>
    ''' A document: the main story, its styles, bookmarks, variables, tables, shapes, comments and one section
    ''' with its headers and footers. Files are read and written by Docx (Open XML) or as plain text forms.
    ''' </summary>
    Public Class Document
        Friend ReadOnly App As Application
        Friend ReadOnly Story As Story
        Friend ReadOnly StyleList As New List(Of Style)
        Friend ReadOnly BookmarkList As New Dictionary(Of String, Range)(StringComparer.OrdinalIgnoreCase)
        Friend ReadOnly VariableList As New List(Of Variable)
        Friend ReadOnly TableList As New List(Of Table)
        Friend ReadOnly CommentList As New List(Of Comment)
        Friend ReadOnly MathList As New List(Of OMath)
        Friend Src As Byte()
        Friend ReadOnly SectionList As New List(Of Section)
        Friend ReadOnly Props As New Dictionary(Of String, DocumentProperty)(StringComparer.OrdinalIgnoreCase)
        Friend Sel As Selection
        Friend Template As String = ""
        Friend OpenPassword As String = "", WritePassword As String = ""
        Friend Protection As WdProtectionType = WdProtectionType.wdNoProtection
        Private _name As String
        Private _path As String = ""

        Friend Sub New(ByVal app As Application, ByVal name As String)
            Me.App = app
            _name = name
            Story = New Story(Me)
            Style.AddBuiltIns(Me)
            SectionList.Add(New Section(Me))
            Sel = New Selection(Me)
            For Each p In {"Title", "Subject", "Author", "Keywords", "Comments", "Category", "Company", "Label"}
                Props(p) = New DocumentProperty(p, "")
            Next
            ActiveWindow = New Window(Me)
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return App
            End Get
        End Property

        Public ReadOnly Property Name As String
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property Path As String
            Get
                Return _path
            End Get
        End Property

        Public ReadOnly Property FullName As String
            Get
                Return If(_path = "", _name, IO.Path.Combine(_path, _name))
            End Get
        End Property

        Public Property Saved As Boolean = True
        Public Property TrackRevisions As Boolean
        Public Property ActiveWindow As Window

        Friend ReadOnly Property Selection As Selection
            Get
                Return Sel
            End Get
        End Property

        Public ReadOnly Property Content As Range
            Get
                Return New Range(Story, 0, Story.Count)
            End Get
        End Property

        Public Function Range(Optional ByVal Start As Object = Nothing, Optional ByVal [End] As Object = Nothing) As Range
            Return New Range(Story, If(Start Is Nothing, 0, CInt(Start)), If([End] Is Nothing, Story.Count, CInt([End])))
        End Function

        Public ReadOnly Property Paragraphs As Paragraphs
            Get
                Return Content.Paragraphs
            End Get
        End Property

        Public ReadOnly Property Words As RangeList
            Get
                Return Content.Words
            End Get
        End Property

        Public ReadOnly Property Styles As Styles
            Get
                Return New Styles(Me)
            End Get
        End Property

        Public ReadOnly Property Bookmarks As Bookmarks
            Get
                Return New Bookmarks(Me, Nothing)
            End Get
        End Property

        Public ReadOnly Property Variables As Variables
            Get
                Return New Variables(Me)
            End Get
        End Property

        Public ReadOnly Property Fields As Fields
            Get
                Return New Fields(Story, Nothing)
            End Get
        End Property

        Public ReadOnly Property TablesOfContents As TablesOfContents
            Get
                Return New TablesOfContents(Me)
            End Get
        End Property

        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(Story, TableList.Where(Function(t) t.Rng.St Is Story).ToList())
            End Get
        End Property

        Public ReadOnly Property InlineShapes As InlineShapes
            Get
                Return Content.InlineShapes
            End Get
        End Property

        Public ReadOnly Property Shapes As Shapes
            Get
                Return Story.Shapes
            End Get
        End Property

        Public ReadOnly Property Comments As Comments
            Get
                Return New Comments(Me, Nothing)
            End Get
        End Property

        Public ReadOnly Property Revisions As Revisions
            Get
                Return New Revisions(Story, Nothing)
            End Get
        End Property

        Public ReadOnly Property Sections As Sections
            Get
                Return New Sections(Me)
            End Get
        End Property

        Public ReadOnly Property PageSetup As PageSetup
            Get
                Return SectionList(0).PageSetup
            End Get
        End Property

        Public ReadOnly Property OMaths As OMaths
            Get
                Return Content.OMaths
            End Get
        End Property

        Public ReadOnly Property BuiltInDocumentProperties As Object
            Get
                Return New DocumentProperties(Props)
            End Get
        End Property

        ''' <summary>The template the document was made from (its full name), or Normal.</summary>
        Public ReadOnly Property AttachedTemplate As Object
            Get
                Return New Template(If(Template = "", App.NormalTemplate.FullName, Template))
            End Get
        End Property

        ''' <summary>Every floating shape of the document: main story, headers and footers.</summary>
        Friend Function AllShapes() As List(Of Shape)
            Dim l As New List(Of Shape)(Story.Shapes.List)
            For Each s In Sections.List
                For Each h In s.HeaderList.Concat(s.FooterList)
                    l.AddRange(h.St.Shapes.List)
                Next
            Next
            Return l
        End Function

        ''' <summary>Page of a position: one more than the page breaks before it (no layout engine).</summary>
        Friend Function PageAt(ByVal st As Story, ByVal pos As Integer) As Integer
            If st IsNot Story Then Return 1
            Dim n = 1
            For i = 0 To Math.Min(pos, st.Count) - 1
                Dim c = st.Chars(i)
                If c.C = ChrW(12) Then n += 1
                If c.P IsNot Nothing AndAlso c.P.PageBreakBefore AndAlso i > 0 Then n += 1
            Next
            Return n
        End Function

        ''' <summary>Protection against edits; a read-only document refuses field updates, as Word does.</summary>
        Public Sub Protect(ByVal Type As WdProtectionType)
            Protection = Type
        End Sub

        Public Sub Activate()
            App.ActiveDoc = Me
        End Sub

        Public Sub Save()
            If _path = "" Then
                ' Unlike Word, where DocumentBeforeSave fires before the Save As dialog with
                ' SaveAsUI set to True, this stub shows the dialog first and then lets SaveAs2
                ' raise the event with SaveAsUI False.
                Dim fd As New Microsoft.Office.Core.FileDialog(Microsoft.Office.Core.MsoFileDialogType.msoFileDialogSaveAs)
                fd.InitialFileName = _name
                If fd.Show() <> -1 Then Return
                SaveAs2(fd.SelectedItems(1))
                Return
            End If
            Dim asUi = False, cancel = False
            App.RaiseBeforeSave(Me, asUi, cancel)
            If cancel Then Return
            Docx.Save(Me, FullName, FormatOf(FullName))
            Saved = True
        End Sub

        ''' <summary>The Open XML package kind of a file's extension: templates and macro-enabled files keep theirs.</summary>
        Private Shared Function FormatOf(ByVal file As String) As WdSaveFormat
            Select Case IO.Path.GetExtension(file).ToLowerInvariant()
                Case ".dotx" : Return WdSaveFormat.wdFormatXMLTemplate
                Case ".dotm" : Return WdSaveFormat.wdFormatXMLTemplateMacroEnabled
                Case ".docm" : Return WdSaveFormat.wdFormatXMLDocumentMacroEnabled
                Case Else : Return WdSaveFormat.wdFormatXMLDocument
            End Select
        End Function

        Private Shared Function ExtOf(ByVal f As WdSaveFormat) As String
            Select Case f
                Case WdSaveFormat.wdFormatRTF : Return ".rtf"
                Case WdSaveFormat.wdFormatHTML : Return ".htm"
                Case WdSaveFormat.wdFormatPDF : Return ".pdf"
                Case Else : Return ".docx"
            End Select
        End Function

        ''' <summary>Saves under a new name; a name without an extension gets the one of the format, as Word does.</summary>
        Public Sub SaveAs2(Optional ByVal FileName As Object = Nothing, Optional ByVal FileFormat As Object = Nothing, Optional ByVal Password As Object = Nothing,
                           Optional ByVal AddToRecentFiles As Object = Nothing, Optional ByVal WritePassword As Object = Nothing)
            Dim file = If(FileName Is Nothing, FullName, CStr(FileName))
            Dim fmt As WdSaveFormat = If(FileFormat Is Nothing, FormatOf(file), CType(CInt(FileFormat), WdSaveFormat))
            If IO.Path.GetExtension(file) = "" Then file &= ExtOf(fmt)
            If Not IO.Path.IsPathRooted(file) Then file = IO.Path.Combine(App.Options.DefaultFilePath(WdDefaultFilePath.wdDocumentsPath), file)
            Dim asUi = False, cancel = False
            App.RaiseBeforeSave(Me, asUi, cancel)
            If cancel Then Return
            If Password IsNot Nothing Then OpenPassword = CStr(Password)
            If WritePassword IsNot Nothing Then Me.WritePassword = CStr(WritePassword)
            Docx.Save(Me, file, fmt)
            If fmt <> WdSaveFormat.wdFormatPDF Then
                _path = IO.Path.GetDirectoryName(IO.Path.GetFullPath(file))
                _name = IO.Path.GetFileName(file)
                Saved = True
            End If
        End Sub

        Friend Sub SetFile(ByVal file As String)
            _path = IO.Path.GetDirectoryName(IO.Path.GetFullPath(file))
            _name = IO.Path.GetFileName(file)
        End Sub

        ''' <summary>Closes the document without saving it: the add-in passes wdDoNotSaveChanges or closes a saved document.</summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            ' Unlike Word, no DocumentBeforeClose event is raised here, and a SaveChanges of
            ' wdSaveChanges does not save the document.
            App.DocList.Remove(Me)
            If App.ActiveDoc Is Me Then App.ActiveDoc = App.DocList.LastOrDefault()
        End Sub

        ''' <summary>Brings an older-format document up to the current format (nothing to change in memory).</summary>
        Public Sub Convert()
            Saved = False
        End Sub
    End Class

    Public Class Documents
        Inherits Coll(Of Document)
        Private ReadOnly app As Application

        Friend Sub New(ByVal a As Application)
            MyBase.New(a.DocList)
            app = a
        End Sub

        ''' <summary>A new document: blank, or a copy of the template file's content and styles.</summary>
        Public Function Add(Optional ByVal Template As Object = Nothing) As Document
            Dim n = 1 + app.NewCount
            app.NewCount = n
            Dim d As New Document(app, "Document" & n)
            Dim t = If(Template Is Nothing, "", CStr(Template))
            If t <> "" Then
                Docx.Load(d, t)
                d.Template = IO.Path.GetFullPath(t)
            End If
            d.Saved = True
            ' Unlike Word, no NewDocument event is raised for the new document; only Open raises
            ' an event.
            app.DocList.Add(d)
            app.ActiveDoc = d
            Return d
        End Function

        Public Function Open(ByVal FileName As Object, Optional ByVal AddToRecentFiles As Object = Nothing, Optional ByVal PasswordDocument As Object = Nothing,
                             Optional ByVal WritePasswordDocument As Object = Nothing, Optional ByVal Visible As Object = Nothing) As Document
            ' AddToRecentFiles, WritePasswordDocument and Visible are ignored here. In Word,
            ' Visible False opens the document in a hidden window.
            Dim file = IO.Path.GetFullPath(CStr(FileName))
            Dim already = List.FirstOrDefault(Function(x) String.Equals(x.FullName, file, StringComparison.OrdinalIgnoreCase))
            If already IsNot Nothing Then
                app.ActiveDoc = already
                Return already
            End If
            If Not IO.File.Exists(file) Then Throw New System.Runtime.InteropServices.COMException("Sorry, we couldn't find your file. (" & file & ")")
            Dim d As New Document(app, IO.Path.GetFileName(file))
            Docx.Load(d, file)
            If d.OpenPassword <> "" AndAlso CStr(If(PasswordDocument, "")) <> d.OpenPassword Then Throw New System.Runtime.InteropServices.COMException("The password is incorrect. Word can't open the document.")
            d.SetFile(file)
            d.Saved = True
            app.DocList.Add(d)
            app.ActiveDoc = d
            app.RaiseOpen(d)
            Return d
        End Function

    End Class

    Public Class DocumentProperty
        Public Property Value As Object

        ''' <summary>
        ''' The name is dropped, so unlike Office's DocumentProperty this one has no Name.
        ''' </summary>
        Friend Sub New(ByVal n As String, ByVal v As Object)
            Value = v
        End Sub
    End Class

    Public Class DocumentProperties
        Inherits Coll(Of DocumentProperty)
        Private ReadOnly map As Dictionary(Of String, DocumentProperty)

        Friend Sub New(ByVal m As Dictionary(Of String, DocumentProperty))
            MyBase.New(m.Values.ToList())
            map = m
        End Sub

        Default Public Overrides ReadOnly Property Item(ByVal Index As Object) As DocumentProperty
            Get
                If TypeOf Index Is String Then
                    ' An unknown name adds an empty property to the document and returns it.
                    ' Office's BuiltInDocumentProperties raises an error for a name it does not
                    ' know.
                    If Not map.ContainsKey(CStr(Index)) Then map(CStr(Index)) = New DocumentProperty(CStr(Index), "")
                    Return map(CStr(Index))
                End If
                Return List(CInt(Index) - 1)
            End Get
        End Property
    End Class

    Public Class Template
        Public ReadOnly Property FullName As String

        Friend Sub New(ByVal f As String)
            FullName = f
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return IO.Path.GetFileName(FullName)
            End Get
        End Property
    End Class

    Public Class Variable
        Public ReadOnly Property Name As String
        Public Property Value As String

        Friend Sub New(ByVal n As String, ByVal v As String)
            Name = n : Value = v
        End Sub

    End Class

    Public Class Variables
        Inherits Coll(Of Variable)
        Private ReadOnly doc As Document

        Friend Sub New(ByVal d As Document)
            MyBase.New(d.VariableList)
            doc = d
        End Sub

        Default Public Overrides ReadOnly Property Item(ByVal Index As Object) As Variable
            Get
                If TypeOf Index Is String Then
                    Dim v = List.FirstOrDefault(Function(x) String.Equals(x.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                    If v Is Nothing Then
                        ' Word hands back a variable object whose Value fails until it is set.
                        v = New Variable(CStr(Index), Nothing)
                    End If
                    Return v
                End If
                Return List(CInt(Index) - 1)
            End Get
        End Property

        Public Function Add(ByVal Name As String, Optional ByVal Value As Object = Nothing) As Variable
            If List.Any(Function(x) String.Equals(x.Name, Name, StringComparison.OrdinalIgnoreCase)) Then Throw New System.Runtime.InteropServices.COMException("This variable already exists.")
            Dim v As New Variable(Name, If(Value Is Nothing, "", CStr(Value)))
            List.Add(v)
            doc.Saved = False
            Return v
        End Function
    End Class

    Public Class Bookmark
        Public ReadOnly Property Name As String
        Friend ReadOnly Doc As Document

        Friend Sub New(ByVal d As Document, ByVal n As String)
            Doc = d : Name = n
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Dim r = Doc.BookmarkList(Name)
                Return New Range(r.St, r.S, r.E)
            End Get
        End Property

        Public Sub Delete()
            Doc.BookmarkList.Remove(Name)
            Doc.Saved = False
        End Sub
    End Class

    ''' <summary>Bookmarks of the document, or those inside a range; kept as tracked ranges by name.</summary>
    Public Class Bookmarks
        Inherits Coll(Of Bookmark)
        Private ReadOnly doc As Document

        Friend Sub New(ByVal d As Document, ByVal within As Range)
            MyBase.New(d.BookmarkList.Where(Function(kv) within Is Nothing OrElse (kv.Value.St Is within.St AndAlso kv.Value.S >= within.S AndAlso kv.Value.E <= within.E)).
                       OrderBy(Function(kv) kv.Value.S).Select(Function(kv) New Bookmark(d, kv.Key)).ToList())
            doc = d
        End Sub

        Default Public Overrides ReadOnly Property Item(ByVal Index As Object) As Bookmark
            Get
                If TypeOf Index Is String Then
                    If Not doc.BookmarkList.ContainsKey(CStr(Index)) Then Throw New System.Runtime.InteropServices.COMException("The requested member of the collection does not exist.")
                    Return New Bookmark(doc, CStr(Index))
                End If
                Return List(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>Adds or moves a bookmark; Word's naming rule (letter first, letters, digits and _) applies.</summary>
        Public Function Add(ByVal Name As String, Optional ByVal Range As Object = Nothing) As Bookmark
            If Not Text.RegularExpressions.Regex.IsMatch(If(Name, ""), "^[A-Za-z][A-Za-z0-9_]{0,39}$") Then Throw New System.Runtime.InteropServices.COMException("Bad bookmark name.")
            Dim r As Range = If(TryCast(Range, Range), doc.App.Selection.Range)
            doc.BookmarkList(Name) = New Range(r.St, r.S, r.E)
            doc.Saved = False
            Return New Bookmark(doc, Name)
        End Function

        Public Function Exists(ByVal Name As String) As Boolean
            Return doc.BookmarkList.ContainsKey(Name)
        End Function
    End Class

End Namespace
