' Stand-in for Word's object model: styles (built-in ones plus those added or loaded from a file).
Namespace Microsoft.Office.Interop.Word

    ''' <summary>A style: its font and paragraph format. Applying a paragraph style copies its font onto the text.</summary>
    Public Class Style
        Friend ReadOnly Fmt As New CharFmt
        Friend ReadOnly Para As New ParaFmt
        Friend Id As String
        Friend BaseName As String = ""
        Friend NextName As String = ""

        Friend Sub New(ByVal d As Document, ByVal name As String, ByVal t As WdStyleType, ByVal builtIn As Boolean)
            NameLocal = name : Type = t : Me.BuiltIn = builtIn
            Id = name.Replace(" ", "")
            Para.Style = name
        End Sub

        Public Property NameLocal As String
        Public ReadOnly Property Type As WdStyleType
        Public ReadOnly Property BuiltIn As Boolean

        ''' <summary>Built-in styles every document has, with the Office defaults that matter here.</summary>
        Friend Shared Sub AddBuiltIns(ByVal d As Document)
            Dim add = Function(n As String, t As WdStyleType) As Style
                          Dim s As New Style(d, n, t, True)
                          d.StyleList.Add(s)
                          Return s
                      End Function
            add("Normal", WdStyleType.wdStyleTypeParagraph)
            For i = 1 To 9
                Dim h = add("Heading " & i, WdStyleType.wdStyleTypeParagraph)
                h.Fmt.Name = "Calibri Light" : h.Fmt.Size = If(i = 1, 16, If(i = 2, 13, 12)) : h.Fmt.Color = &H7F3F1F : h.BaseName = "Normal"
            Next
            Dim ti = add("Title", WdStyleType.wdStyleTypeParagraph)
            ti.Fmt.Name = "Calibri Light" : ti.Fmt.Size = 28 : ti.BaseName = "Normal"
            add("Subtitle", WdStyleType.wdStyleTypeParagraph).BaseName = "Normal"
            add("List Paragraph", WdStyleType.wdStyleTypeParagraph).BaseName = "Normal"
            add("Caption", WdStyleType.wdStyleTypeParagraph).BaseName = "Normal"
            For i = 1 To 9
                add("TOC " & i, WdStyleType.wdStyleTypeParagraph).BaseName = "Normal"
            Next
            add("Header", WdStyleType.wdStyleTypeParagraph).BaseName = "Normal"
            add("Footer", WdStyleType.wdStyleTypeParagraph).BaseName = "Normal"
            add("Comment Text", WdStyleType.wdStyleTypeParagraph).BaseName = "Normal"
            add("Default Paragraph Font", WdStyleType.wdStyleTypeCharacter)
            add("Hyperlink", WdStyleType.wdStyleTypeCharacter).Fmt.Underline = 1
            add("Strong", WdStyleType.wdStyleTypeCharacter).Fmt.Bold = True
            add("Emphasis", WdStyleType.wdStyleTypeCharacter).Fmt.Italic = True
            add("Table Grid", WdStyleType.wdStyleTypeTable)
            add("Normal Table", WdStyleType.wdStyleTypeTable)
            add("No List", WdStyleType.wdStyleTypeList)
        End Sub
    End Class

    Public Class Styles
        Inherits Coll(Of Style)
        Private ReadOnly doc As Document

        Friend Sub New(ByVal d As Document)
            MyBase.New(d.StyleList)
            doc = d
        End Sub

        Friend Function Find(ByVal name As String) As Style
            Return doc.StyleList.FirstOrDefault(Function(s) String.Equals(s.NameLocal, name, StringComparison.OrdinalIgnoreCase))
        End Function

        ''' <summary>A style from a Style or a name; an unknown one is an error as in Word.</summary>
        Friend Function Resolve(ByVal v As Object) As Style
            If TypeOf v Is Style Then Return DirectCast(v, Style)
            Dim name = CStr(v)
            Dim s = Find(name)
            If s Is Nothing Then Throw New System.Runtime.InteropServices.COMException("The requested member of the collection does not exist. (style " & name & ")")
            Return s
        End Function

        Default Public Overrides ReadOnly Property Item(ByVal Index As Object) As Style
            Get
                Return Resolve(Index)
            End Get
        End Property

        ''' <summary>A new paragraph style based on Normal.</summary>
        Public Function Add(ByVal Name As String) As Style
            ' Add takes no style type here and always makes a paragraph style, whereas Word's Add
            ' accepts an optional type. Only Normal's font is copied in, so the new style's
            ' paragraph format starts at the defaults rather than at Normal's.
            If Find(Name) IsNot Nothing Then Throw New System.Runtime.InteropServices.COMException("A style with this name already exists.")
            Dim s As New Style(doc, Name, WdStyleType.wdStyleTypeParagraph, False)
            s.BaseName = "Normal"
            Find("Normal").Fmt.CopyFontTo(s.Fmt)
            doc.StyleList.Add(s)
            Return s
        End Function
    End Class

End Namespace
