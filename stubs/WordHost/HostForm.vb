' The Word host stand-in: the window. A File menu, a Home tab and the add-in's ribbon tabs built from its
' customUI XML and callbacks, the active document's text, and the add-in's task panes docked beside it.

Namespace WordHost

    ''' <summary>
    ''' Stands in for Word's window. Its File menu and Home tab commands first give the add-in's
    ''' repurposing onAction a chance to cancel them. The add-in's ribbon tabs are built from its
    ''' customUI XML, and every label, picture, tip and visibility is read through callbacks called
    ''' by reflection. The active document's text refreshes when the window is activated and every
    ''' half second. Visible task panes are docked at the right.
    ''' </summary>
    Public Class HostForm
        Inherits Form

        Private ReadOnly app As Word.Application
        Private ReadOnly addIn As AddInBase
        Private ribbon As Object
        Private loadImage As String
        Private ReadOnly tabs As New TabControl With {.Dock = DockStyle.Top, .Height = 170}
        Private ReadOnly home As TabPage = NewPage("Home")
        Private ReadOnly body As New Panel With {.Dock = DockStyle.Fill}
        Private ReadOnly docText As New TextBox With {.Dock = DockStyle.Fill, .Multiline = True, .ReadOnly = True, .ScrollBars = ScrollBars.Both, .WordWrap = True}
        Private ReadOnly tips As New ToolTip
        Private ReadOnly commands As New Dictionary(Of String, XElement)(StringComparer.OrdinalIgnoreCase)
        Private ReadOnly ribbonTabs As New List(Of KeyValuePair(Of XElement, TabPage))
        Private ReadOnly items As New List(Of KeyValuePair(Of XElement, Control))
        Private ReadOnly paneViews As New Dictionary(Of CustomTaskPane, Control)
        Private ReadOnly watch As New Timer With {.Interval = 500}
        Private shownText As String

        Public Sub New(ByVal app As Word.Application, ByVal addIn As AddInBase)
            Me.app = app
            Me.addIn = addIn
            Text = "Word host stand-in"
            Size = New Size(1200, 800)
            Dim menu As New MenuStrip
            Dim file As New ToolStripMenuItem("File")
            file.DropDownItems.Add("Open...", Nothing, Sub() OpenDocument())
            file.DropDownItems.Add("Save", Nothing, Sub() BuiltIn("FileSave", AddressOf SaveDocument))
            file.DropDownItems.Add("Save As...", Nothing, Sub() BuiltIn("FileSaveAs", AddressOf SaveDocumentAs))
            file.DropDownItems.Add("Exit", Nothing, Sub() Close())
            menu.Items.Add(file)
            Dim homeGroup = NewGroup("Home")
            Dim homeFlow = NewFlow()
            homeGroup.Controls.Add(homeFlow)
            homeFlow.Controls.Add(NewButton("Insert Picture", Sub() BuiltIn("PictureInsertFromFile", AddressOf InsertPicture)))
            homeFlow.Controls.Add(NewButton("Numbering", Sub() BuiltIn("Numbering", AddressOf ApplyNumbering)))
            home.Controls(0).Controls.Add(homeGroup)
            body.Controls.Add(docText)
            Controls.Add(body)
            Controls.Add(tabs)
            Controls.Add(menu)
            MainMenuStrip = menu
            AddHandler CustomTaskPaneCollection.PaneAdded, AddressOf PaneAdded
            AddHandler CustomTaskPaneCollection.PaneRemoved, AddressOf PaneRemoved
            AddHandler Activated, Sub() RefreshDocument()
            ' Dialogs, macro calls and new or opened documents change Word without a click in this window.
            AddHandler watch.Tick, AddressOf RefreshDocument
            watch.Start()
            Try
                LoadRibbon()
            Catch ex As Exception
                ShowError(ex)
            End Try
            RefreshRibbon(Nothing)
            RefreshDocument()
        End Sub

        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            If disposing Then watch.Dispose()
            MyBase.Dispose(disposing)
        End Sub

        Protected Overrides Sub OnFormClosed(ByVal e As FormClosedEventArgs)
            RemoveHandler CustomTaskPaneCollection.PaneAdded, AddressOf PaneAdded
            RemoveHandler CustomTaskPaneCollection.PaneRemoved, AddressOf PaneRemoved
            MyBase.OnFormClosed(e)
        End Sub

        ' ---- ribbon ----

        Private Sub LoadRibbon()
            ribbon = addIn.GetRibbon()
            If ribbon Is Nothing Then Return
            Dim xml As String = CType(ribbon, IRibbonExtensibility).GetCustomUI("Microsoft.Word.Document")
            If String.IsNullOrEmpty(xml) Then Return
            Dim root = XElement.Parse(xml)
            loadImage = root.@loadImage
            For Each cmd In root.Descendants().Where(Function(x) x.Name.LocalName = "command" AndAlso x.@idMso <> "")
                commands(cmd.@idMso) = cmd
            Next
            For Each tabEl In root.Descendants().Where(Function(x) x.Name.LocalName = "tab")
                Dim page = NewPage("")
                For Each grp In tabEl.Elements().Where(Function(x) x.Name.LocalName = "group")
                    Dim box = NewGroup("")
                    Dim flow = NewFlow()
                    box.Controls.Add(flow)
                    ' Every child of a group becomes a plain button, whatever its element. Office
                    ' draws toggle buttons, check boxes, menus and drop-downs each in their own
                    ' way, and a menu's own items do not appear here at all.
                    For Each el In grp.Elements()
                        Dim item = el
                        Dim btn = NewButton("", Sub() RunAction(item))
                        flow.Controls.Add(btn)
                        items.Add(New KeyValuePair(Of XElement, Control)(el, btn))
                    Next
                    page.Controls(0).Controls.Add(box)
                    items.Add(New KeyValuePair(Of XElement, Control)(grp, box))
                Next
                ribbonTabs.Add(New KeyValuePair(Of XElement, TabPage)(tabEl, page))
            Next
            If root.@onLoad <> "" Then Callback(root.@onLoad, New RibbonUI(Me))
        End Sub

        ''' <summary>Re-reads labels, images, tips and visibility (one control, or all and the tabs).</summary>
        Private Sub RefreshRibbon(ByVal id As String)
            For Each item In items
                Dim el = item.Key, ctl = item.Value
                If id IsNot Nothing AndAlso el.@id <> id Then Continue For
                ' Visibility and text come only from the getVisible and getLabel callbacks. A
                ' static visible or label attribute, which Office honours, is ignored here, so
                ' such a control stays shown and has no text.
                ctl.Visible = AsBoolean(Value(el, "getVisible"), True)
                ctl.Text = CStr(Value(el, "getLabel"))
                If TypeOf ctl Is Button Then
                    ' A picture comes only from an image attribute passed to the loadImage
                    ' callback. getImage and imageMso, which Office also draws, leave the button
                    ' without one here.
                    Dim img = TryCast(If(el.@image <> "" AndAlso loadImage <> "", SafeCallback(loadImage, el.@image), Nothing), Image)
                    CType(ctl, Button).Image = If(img Is Nothing, Nothing, New Bitmap(img, 32, 32))
                    tips.SetToolTip(ctl, String.Join(vbCrLf, {CStr(Value(el, "getScreentip")), CStr(Value(el, "getSupertip"))}.Where(Function(s) s <> "")))
                End If
            Next
            If id IsNot Nothing Then Return
            Dim selected = tabs.SelectedTab
            tabs.TabPages.Clear()
            tabs.TabPages.Add(home)
            For Each t In ribbonTabs
                ' A tab's name likewise comes only from getLabel, though Office also shows a
                ' static label. A tab named by idMso, which Office merges into its built-in tab,
                ' becomes a separate page here.
                t.Value.Text = CStr(Value(t.Key, "getLabel"))
                If AsBoolean(Value(t.Key, "getVisible"), True) Then tabs.TabPages.Add(t.Value)
            Next
            If selected IsNot Nothing AndAlso tabs.TabPages.Contains(selected) Then tabs.SelectedTab = selected
        End Sub

        ''' <summary>What the callback the XML names answers for the control; Nothing when it names none.</summary>
        Private Function Value(ByVal el As XElement, ByVal getter As String) As Object
            Dim callbackName = el.Attribute(getter)?.Value
            If callbackName Is Nothing Then Return Nothing
            Return SafeCallback(callbackName, New RibbonControl(el.@id))
        End Function

        Private Function SafeCallback(ByVal name As String, ByVal arg As Object) As Object
            Try
                Return Callback(name, arg)
            Catch ex As Exception
                Console.Error.WriteLine("Ribbon callback " & name & ": " & If(ex.InnerException, ex).ToString())
                Return Nothing
            End Try
        End Function

        Private Shared Function AsBoolean(ByVal v As Object, ByVal fallback As Boolean) As Boolean
            If v Is Nothing OrElse TypeOf v Is String AndAlso CStr(v) = "" Then Return fallback
            Return CBool(v)
        End Function

        ''' <summary>Calls the ribbon object's public method of that name by reflection; ByRef results come back in args.</summary>
        Private Function Callback(ByVal name As String, ByVal ParamArray args() As Object) As Object
            Dim m = ribbon.GetType().GetMethods(BindingFlags.Public Or BindingFlags.Instance).FirstOrDefault(
                Function(x) x.Name.Equals(name, StringComparison.OrdinalIgnoreCase) AndAlso x.GetParameters().Length = args.Length)
            If m Is Nothing Then Throw New MissingMethodException(ribbon.GetType().FullName, name)
            Return m.Invoke(ribbon, args)
        End Function

        Private Sub RunAction(ByVal el As XElement)
            Try
                If el.@onAction = "" Then Return
                Callback(el.@onAction, New RibbonControl(el.@id))
            Catch ex As Exception
                ShowError(ex)
            End Try
            RefreshDocument()
        End Sub

        ''' <summary>A built-in command: the add-in's repurposing onAction first, then the work unless it cancelled.</summary>
        Private Sub BuiltIn(ByVal idMso As String, ByVal work As Action)
            Try
                Dim cmd As XElement = Nothing
                If commands.TryGetValue(idMso, cmd) AndAlso cmd.@onAction <> "" Then
                    Dim args() As Object = {New RibbonControl(idMso), False}
                    Callback(cmd.@onAction, args)
                    If CBool(args(1)) Then Return
                End If
                work()
            Catch ex As Exception
                ShowError(ex)
            Finally
                RefreshDocument()
            End Try
        End Sub

        ' ---- built-in work ----

        Private Sub OpenDocument()
            Using dlg As New OpenFileDialog With {.Filter = "Word documents|*.docx;*.dotx;*.dotm|All files|*.*"}
                If dlg.ShowDialog(Me) = DialogResult.OK Then app.Documents.Open(dlg.FileName)
            End Using
            RefreshDocument()
        End Sub

        Private Sub SaveDocument()
            If app.ActiveDocument.Path = "" Then SaveDocumentAs() Else app.ActiveDocument.Save()
        End Sub

        Private Sub SaveDocumentAs()
            Using dlg As New SaveFileDialog With {.Filter = "Word document|*.docx", .FileName = app.ActiveDocument.Name}
                If dlg.ShowDialog(Me) = DialogResult.OK Then app.ActiveDocument.SaveAs2(dlg.FileName)
            End Using
        End Sub

        Private Sub InsertPicture()
            Using dlg As New OpenFileDialog With {.Filter = "Pictures|*.png;*.jpg;*.jpeg;*.gif;*.bmp|All files|*.*"}
                If dlg.ShowDialog(Me) = DialogResult.OK Then app.Selection.InlineShapes.AddPicture(dlg.FileName)
            End Using
        End Sub

        Private Sub ApplyNumbering()
            app.Selection.Range.ListFormat.ApplyNumberDefault()
        End Sub

        ''' <summary>Shows the active document's name and text when either differs from what the window shows.</summary>
        Public Sub RefreshDocument()
            Dim title As String = "Word host stand-in"
            Dim content As String = ""
            If app.Documents.Count > 0 Then
                title = title & " - " & app.ActiveDocument.FullName
                content = app.ActiveDocument.Content.Text
            End If
            If title = Text AndAlso content = shownText Then Return
            shownText = content
            docText.Text = content.Replace(vbCr, vbCrLf)
            docText.Select(0, 0)
            Text = title
        End Sub

        ' ---- task panes ----

        Private Sub PaneAdded(ByVal sender As Object, ByVal e As EventArgs)
            AddHandler CType(sender, CustomTaskPane).VisibleChanged, AddressOf PaneVisibleChanged
            PaneVisibleChanged(sender, e)
        End Sub

        Private Sub PaneRemoved(ByVal sender As Object, ByVal e As EventArgs)
            Dim pane = CType(sender, CustomTaskPane)
            RemoveHandler pane.VisibleChanged, AddressOf PaneVisibleChanged
            If paneViews.ContainsKey(pane) Then body.Controls.Remove(paneViews(pane)) : paneViews.Remove(pane)
        End Sub

        Private Sub PaneVisibleChanged(ByVal sender As Object, ByVal e As EventArgs)
            Dim pane = CType(sender, CustomTaskPane)
            If pane.Visible AndAlso Not paneViews.ContainsKey(pane) Then
                Dim view As New Panel With {.Width = If(pane.Width > 0, pane.Width, 300), .Dock = DockStyle.Right}
                pane.Control.Dock = DockStyle.Fill
                view.Controls.Add(pane.Control)
                view.Controls.Add(New Label With {.Text = pane.Title, .Dock = DockStyle.Top, .Font = New Font(Font, FontStyle.Bold)})
                paneViews(pane) = view
                body.Controls.Add(view)
            ElseIf Not pane.Visible AndAlso paneViews.ContainsKey(pane) Then
                body.Controls.Remove(paneViews(pane))
                paneViews(pane).Controls.Remove(pane.Control)
                paneViews.Remove(pane)
            End If
        End Sub

        ' ---- helpers ----

        Private Shared Function NewPage(ByVal title As String) As TabPage
            Dim page As New TabPage(title)
            page.Controls.Add(New FlowLayoutPanel With {.Dock = DockStyle.Fill, .WrapContents = False, .AutoScroll = True})
            Return page
        End Function

        Private Shared Function NewGroup(ByVal title As String) As GroupBox
            Return New GroupBox With {.Text = title, .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink}
        End Function

        Private Shared Function NewFlow() As FlowLayoutPanel
            Return New FlowLayoutPanel With {.Location = New Point(4, 18), .AutoSize = True, .AutoSizeMode = AutoSizeMode.GrowAndShrink, .WrapContents = False}
        End Function

        Private Shared Function NewButton(ByVal text As String, ByVal click As Action) As Button
            Dim btn As New Button With {.Text = text, .AutoSize = True, .MinimumSize = New Size(70, 80), .TextImageRelation = TextImageRelation.ImageAboveText}
            AddHandler btn.Click, Sub() click()
            Return btn
        End Function

        Private Sub ShowError(ByVal ex As Exception)
            While TypeOf ex Is TargetInvocationException AndAlso ex.InnerException IsNot Nothing
                ex = ex.InnerException
            End While
            Console.Error.WriteLine(ex.ToString())
            MessageBox.Show(Me, ex.GetType().Name & ": " & ex.Message, "Word host stand-in", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Sub

        Private Class RibbonUI
            Implements IRibbonUI

            Private ReadOnly owner As HostForm

            Public Sub New(ByVal owner As HostForm)
                Me.owner = owner
            End Sub

            Public Sub Invalidate() Implements IRibbonUI.Invalidate
                owner.RefreshRibbon(Nothing)
            End Sub

            Public Sub InvalidateControl(ByVal ControlID As String) Implements IRibbonUI.InvalidateControl
                owner.RefreshRibbon(ControlID)
            End Sub
        End Class

        Public Class RibbonControl
            Implements IRibbonControl

            Public Sub New(ByVal id As String)
                Me.Id = id
            End Sub

            Public ReadOnly Property Id As String Implements IRibbonControl.Id
        End Class
    End Class

End Namespace
