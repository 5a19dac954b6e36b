''' <summary>
''' Drives the main window through its menus, toolbar buttons, Direct tab, tree and lists, and
''' checks what the user would see: labels, tree nodes, history rows, written files and message-box
''' text. Each test begins from Start, or from Example, which also loads the built-in record
''' collection. Modal dialogs are answered through Answer, whose steps are used in the order the
''' dialogs open. Settings are changed through Cfg or the Options dialog. Some tests close the
''' window and create a new one to check which settings carry over.
''' </summary>
Public Class JobTests
    Inherits UITest

    <Fact>
    Public Sub StartShowsThePlaceholderRoot()
        Dim W As MainWindow = Start()
        ' Before any source is connected, the tree holds a single placeholder root, so the count
        ' reads one rather than zero.
        Assert.Equal("EmptyDocument", W.tvElements.Nodes(0).Text)
        Assert.Equal("Elements in result: 1", W.lblResult.Text)
    End Sub

    <Fact>
    Public Sub FileCloseClosesTheWindow()
        Dim W As MainWindow = Start()
        W.CloseToolStripMenuItem.PerformClick()
        ' Close from the File menu disposes the form instead of only hiding it.
        Assert.True(W.IsDisposed)
    End Sub

    <Fact>
    Public Sub AboutNamesTheProgramAndVersion()
        Dim W As MainWindow = Start()
        Dim Said As New List(Of String)
        Answer(Sub() W.AboutXQTToolStripMenuItem.PerformClick(), Note(Said))
        ' Single throws if the assembly holding MainWindow has no informational version attribute,
        ' or has more than one.
        Dim Version As String = GetType(MainWindow).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False).Cast(Of Reflection.AssemblyInformationalVersionAttribute).Single.InformationalVersion
        ' The trailing space fixes where the version ends, while the rest of the about text may
        ' vary.
        Assert.StartsWith("XQT version " & Version & " ", Said.Single)
    End Sub

    <Fact>
    Public Sub ConnectLoadsTheTypedFileAndPutsItFirstInTheRecentList()
        Dim First As String = NewFile("first.xml", "<Library><Book /></Library>")
        Dim Second As String = NewFile("second.xml", "<Shelf />")
        Dim W As MainWindow = Start()
        ' The second name is typed with spaces around it, yet the label below expects the bare
        ' path, so the dialog trims what it is given.
        For Each Typed As String In {First, " " & Second & " "}
            Answer(Sub() W.btnConnectXmlSource.PerformClick(), Sub(F)
                                                                   DirectCast(F, ConnectToXmlDialog).txtFilename.Text = Typed
                                                                   DirectCast(F, ConnectToXmlDialog).btnOK.PerformClick()
                                                               End Sub)
        Next
        ' The tree shows the root of the file connected last, not the first one.
        Assert.Equal("Shelf", W.tvElements.Nodes(0).Text)
        Assert.Equal("XML Source: " & Second, W.lblXMLFile.Text)
        Dim Offered As New List(Of String)
        ' This time the dialog is only read and then closed without connecting, so the recent list
        ' is not changed.
        Answer(Sub() W.ConnectToXMLSourceToolStripMenuItem.PerformClick(), Sub(F)
                                                                               For Each Row As DataGridViewRow In DirectCast(F, ConnectToXmlDialog).lstRecent.G.Rows
                                                                                   Offered.Add(Row.Cells(0).Value.ToString)
                                                                               Next
                                                                               F.Close()
                                                                           End Sub)
        ' The recent list puts the newest file first and shows only file names, not full paths.
        Assert.Equal({"second.xml", "first.xml"}, Offered)
    End Sub

    <Fact>
    Public Sub ConnectRefusesAMissingFileAndKeepsTheDocumentWhenAFileDoesNotParse()
        Dim Broken As String = NewFile("broken.xml", "<Library>")
        Dim W As MainWindow = Start()
        Dim Said As New List(Of String)
        Dim Stayed As Boolean
        ' The three steps answer, in order, the connect dialog, the missing-file message and the
        ' parse-failure window. The later two open inside the OK clicks of the first step and are
        ' answered from their own message queues.
        Answer(Sub() W.ConnectToXMLSourceToolStripMenuItem.PerformClick(), Sub(F)
                                                                               DirectCast(F, ConnectToXmlDialog).txtFilename.Text = IO.Path.Combine(Folder, "missing.xml")
                                                                               DirectCast(F, ConnectToXmlDialog).btnOK.PerformClick()
                                                                               ' Still visible after the missing-file refusal means
                                                                               ' the dialog stayed open so another name could be
                                                                               ' typed.
                                                                               Stayed = F.Visible
                                                                               DirectCast(F, ConnectToXmlDialog).txtFilename.Text = Broken
                                                                               DirectCast(F, ConnectToXmlDialog).btnOK.PerformClick()
                                                                           End Sub, Note(Said), Sub(F)
                                                                                                 ' The window's caption is recorded here instead of a
                                                                                                 ' message-box body, because this step reads F.Text.
                                                                                                 Said.Add(F.Text)
                                                                                                 F.Close()
                                                                                             End Sub)
        Assert.True(Stayed)
        Assert.Equal({"The selected file could not be found.", "Failed to connect to the selected XML source"}, Said)
        Assert.Equal("EmptyDocument", W.tvElements.Nodes(0).Text)
        ' After a failed parse, both the placeholder tree and the "[None]" source label remain.
        Assert.Equal("XML Source: [None]", W.lblXMLFile.Text)
    End Sub

    <Fact>
    Public Sub ExecuteRunsTheWholeQueryOrTheSelectedText()
        Dim W As MainWindow = Example()
        W.EditToolStripMenuItem.PerformClick()
        W.txtInput.Text = "Record[Year=1975]"
        W.ExecuteToolStripMenuItem.PerformClick()
        ' In the example, two Record elements have Year 1975.
        Assert.Equal("Elements in result: 2", W.lblResult.Text)
        Dim Query As TreeNode = W.tvElements.Nodes(0)
        ' The result root is labelled with the query, tagged "Query", and holds one child per
        ' matched node.
        Assert.Equal({"Record[Year=1975]", "Query"}, {Query.Text, Query.Tag})
        Assert.Equal(2, Query.Nodes.Count)
        Assert.StartsWith("The following query gave 2 nodes:", W.txtOutput.Text)
        ' Selecting the first six characters ("Record") runs only the selection, which matches all
        ' three records.
        W.txtInput.Select(0, 6)
        W.btnExecute.PerformClick()
        Assert.Equal("Elements in result: 3", W.lblResult.Text)
        ' Each run adds one history row; its second column holds the result count.
        Dim History = W.lvQueryHistory.Items.Cast(Of ListViewItem).Select(Function(I) I.Text & "=" & I.SubItems(1).Text)
        Assert.Equal({"Record[Year=1975]=2", "Record=3"}, History)
    End Sub

    <Fact>
    Public Sub ExecuteReportsNoMatchAndInvalidQueries()
        Dim W As MainWindow = Example()
        W.EditToolStripMenuItem.PerformClick()
        W.txtInput.Text = "Record[Year=1800]"
        W.ExecuteToolStripMenuItem.PerformClick()
        Assert.Equal("Elements in result: 0", W.lblResult.Text)
        ' A query with no matches leaves the tree empty instead of showing a result root.
        Assert.Equal(0, W.tvElements.Nodes.Count)
        ' The unclosed bracket makes the XPath fail to parse.
        W.txtInput.Text = "Record["
        W.ExecuteToolStripMenuItem.PerformClick()
        Assert.Equal("Elements in result: [Error]", W.lblResult.Text)
        Assert.StartsWith("XPath failed.", W.txtOutput.Text)
        ' A failed run still adds a history row, with "Error" in place of a count.
        Assert.Equal({"0", "Error"}, W.lvQueryHistory.Items.Cast(Of ListViewItem).Select(Function(I) I.SubItems(1).Text))
    End Sub

    <Fact>
    Public Sub TreeExpandsSelectsAndCopiesThePath()
        Dim W As MainWindow = Example()
        Dim Root As TreeNode = W.tvElements.Nodes(0)
        ' Labels show the element name, then the child count, and the attribute count only when
        ' the element has attributes.
        Assert.Equal("Records (3 children)", Root.Text)
        Root.Expand()
        Dim Record As TreeNode = Root.Nodes(0)
        Assert.Equal("Record (4 children) (1 attributes)", Record.Text)
        W.tvElements.SelectedNode = Record
        ' Selecting an element fills the attribute list with name/value pairs and the output pane
        ' with that element's XML.
        Assert.Equal({"ID", "6112"}, {W.lvAttributes.Items(0).Text, W.lvAttributes.Items(0).SubItems(1).Text})
        Assert.StartsWith("<Record ID=""6112""><Title>", W.txtOutput.Text)
        Record.Expand()
        Dim Title As TreeNode = Record.Nodes(0)
        ' An element that holds only text is labelled "name: text".
        Assert.Equal("Title: A Night at the Opera", Title.Text)
        W.tvElements.SelectedNode = Title
        ' The path begins below the root element Records.
        Assert.Equal("Record/Title", W.lblPath.Text)
        W.CopySelectedPathToolStripMenuItem.PerformClick()
        Assert.Equal("Record/Title", Clipboard.GetText)
        Title.Expand()
        W.tvElements.SelectedNode = Title.Nodes(0)
        Assert.Equal("#text", W.lblPath.Text)
        ' A text node's path is "#text", and copying is disabled for it.
        Assert.False(W.CopySelectedPathToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub HistoryRerunsAQueryAndUpdatesItsRow()
        Dim W As MainWindow = Example()
        ' Showing the history tab gives its rows on-screen bounds for DoubleClick to aim at.
        W.TabControl2.SelectedTab = W.tabQueryHistory
        Direct(W, "Record")
        Direct(W, "Record/Title")
        ' Row 0 is the first query, "Record", so running it again yields three results.
        DoubleClick(W.lvQueryHistory.Items(0))
        Assert.Equal("Elements in result: 3", W.lblResult.Text)
        Assert.Equal("Record", W.tvElements.Nodes(0).Text)
        W.lvQueryHistory.SelectedItems.Clear()
        W.lvQueryHistory.Items(1).Selected = True
        ' Enter on a selected row reruns that row's query, just like a double-click.
        Raise(W.lvQueryHistory, "KeyPress", New KeyPressEventArgs(ControlChars.Cr))
        Assert.Equal("Record/Title", W.tvElements.Nodes(0).Text)
        ' Rerunning updates the existing rows instead of adding new ones.
        Assert.Equal(2, W.lvQueryHistory.Items.Count)
    End Sub

    <Fact>
    Public Sub ShowRootReturnsToTheRootElement()
        Dim W As MainWindow = Example()
        Direct(W, "Record")
        W.btnRoot.PerformClick()
        Assert.Equal("Records (3 children)", W.tvElements.Nodes(0).Text)
        ' Showing the root again resets the count to the single root element.
        Assert.Equal("Elements in result: 1", W.lblResult.Text)
    End Sub

    <Fact>
    Public Sub DirectRunsTheTypedLineAndLoadsExamplesByName()
        Dim W As MainWindow = Start()
        ' The example name is matched without regard to case, and the label shows its stored
        ' spelling.
        Direct(W, "ConnectExample recordcollection")
        Assert.Equal("XML Source: Example: RecordCollection", W.lblXMLFile.Text)
        ' Direct puts the caret at the end, so only the last line runs; it matches the three Year
        ' elements.
        Direct(W, "Record/Artist" & vbCrLf & "Record/Year")
        Assert.Equal("Record/Year", W.tvElements.Nodes(0).Text)
        Assert.Equal("Elements in result: 3", W.lblResult.Text)
        Dim Said As New List(Of String)
        ' An unknown example name brings up a message instead of changing the source.
        Answer(Sub() Direct(W, "connectexample Nothing"), Note(Said))
        Assert.Equal("No such example.", Said.Single)
    End Sub

    <Fact>
    Public Sub QueryFilesSaveAsLoadAndTitle()
        Dim Path As String = IO.Path.Combine(Folder, "q.txt")
        Dim W As MainWindow = Start()
        W.txtInput.Text = "Record"
        ' Editing a query that has no file marks the title with "*".
        Assert.Equal("XQT*", W.Text)
        ' Save with no file yet asks for a path, just like Save As.
        Answer(Sub() W.btnSave.PerformClick(), Pick(Path))
        Assert.Equal("XQT - " & Path, W.Text)
        W.txtInput.Text = "Record/Title"
        Assert.Equal("XQT - " & Path & "*", W.Text)
        W.SaveQueryToolStripMenuItem.PerformClick()
        ' Once a file is set, Save writes without a dialog, and the file holds the query text
        ' exactly.
        Assert.Equal("Record/Title", IO.File.ReadAllText(Path))
        Dim Other As String = IO.Path.Combine(Folder, "other.txt")
        Answer(Sub() W.SaveQueryAsToolStripMenuItem.PerformClick(), Pick(Other))
        Assert.Equal("XQT - " & Other, W.Text)
        W.txtInput.Text = ""
        ' Load is given only one step, and Answer fails on extra forms, so loading over the
        ' changed (cleared) text does not ask to save first.
        Answer(Sub() W.LoadQueryToolStripMenuItem.PerformClick(), Pick(Path))
        Assert.Equal({"Record/Title", "XQT - " & Path}, {W.txtInput.Text, W.Text})
    End Sub

    <Fact>
    Public Sub NewQueryAsksToSaveAChangedQuery()
        Dim W As MainWindow = Start()
        W.txtInput.Text = "Record"
        ' Cancel leaves the changed query in place.
        Answer(Sub() W.NewQueryToolStripMenuItem.PerformClick(), Press("Cancel"))
        Assert.Equal("Record", W.txtInput.Text)
        Dim Path As String = IO.Path.Combine(Folder, "q.txt")
        ' Yes saves first, through a file dialog because the query has no file, and then clears
        ' the text and the title.
        Answer(Sub() W.NewQueryToolStripMenuItem.PerformClick(), Press("Yes"), Pick(Path))
        Assert.Equal({"", "XQT"}, {W.txtInput.Text, W.Text})
        Assert.Equal("Record", IO.File.ReadAllText(Path))
    End Sub

    <Fact>
    Public Sub AttributesAreShownWhenEditingIsOff()
        Dim W As MainWindow = Example()
        W.tvElements.Nodes(0).Expand()
        W.tvElements.SelectedNode = W.tvElements.Nodes(0).Nodes(0)
        Dim Said As New List(Of String)
        ' Editing is off because the constructor cleared all stored settings, so a double-click
        ' only reports the attribute's name and value.
        Answer(Sub() DoubleClick(W.lvAttributes.Items(0)), Note(Said))
        Assert.Equal("Name: ""ID""" & vbCrLf & "Value: ""6112""", Said.Single)
    End Sub

    <Fact>
    Public Sub AttributesAreChangedOnOkOnlyWhenEditingIsAllowed()
        ' The setting is made before the window is created so that the window starts with editing
        ' on.
        Cfg.AllowXmlEditing = True
        Dim W As MainWindow = Example()
        W.tvElements.Nodes(0).Expand()
        W.tvElements.SelectedNode = W.tvElements.Nodes(0).Nodes(0)
        W.lvAttributes.Focus()
        W.lvAttributes.Items(0).Selected = True
        ' The first round types " 42 " and presses OK; the second types "7" and cancels. The
        ' expected "42" shows that the value is trimmed and that Cancel changes nothing.
        For Each Typed As String() In {New String() {" 42 ", "OK"}, New String() {"7", "Cancel"}}
            Answer(Sub() Raise(W.lvAttributes, "KeyDown", New KeyEventArgs(Keys.Enter)), Sub(F)
                                                                                              DirectCast(F, EditAttributeDialog).txtAtt.Text = Typed(0)
                                                                                              Press(Typed(1))(F)
                                                                                          End Sub)
        Next
        Assert.Equal("42", W.lvAttributes.Items(0).SubItems(1).Text)
        W.tvElements.SelectedNode = W.tvElements.Nodes(0)
        ' The edit reaches the document itself, as the root's XML now carries ID="42".
        Assert.StartsWith("<Records><Record ID=""42"">", W.txtOutput.Text)
    End Sub

    <Fact>
    Public Sub WriteXmlIsRefusedUntilEditingIsAllowedAndASourceIsConnected()
        Cfg.AllowXmlEditing = True
        Dim W As MainWindow = Start()
        Dim Said As New List(Of String)
        ' With editing allowed but only the placeholder loaded, writing is refused because no XML
        ' data is present.
        Answer(Sub() W.WriteXMLToFileToolStripMenuItem.PerformClick(), Note(Said))
        Direct(W, "connectexample RecordCollection")
        ' Turning the setting off while the window is open is still honoured when the button is
        ' clicked.
        Cfg.AllowXmlEditing = False
        Answer(Sub() W.btnWriteXmlToFile.PerformClick(), Note(Said))
        Assert.Equal({"No XML-data is present.", "Your current settings does not allow XML editing."}, Said)
        Cfg.AllowXmlEditing = True
        Dim Path As String = IO.Path.Combine(Folder, "out.xml")
        Answer(Sub() W.btnWriteXmlToFile.PerformClick(), Pick(Path))
        Assert.Equal("Records", XDocument.Load(Path).Root.Name.LocalName)
    End Sub

    <Fact>
    Public Sub OptionsAreStoredOnOkAndAppliedAtTheNextStart()
        Dim W As MainWindow = Start()
        ' With fresh settings, editing is off and the write button is disabled.
        Assert.False(W.btnWriteXmlToFile.Enabled)
        Answer(Sub() W.OptionsToolStripMenuItem.PerformClick(), Sub(F)
                                                                   Dim D As OptionsDialog = DirectCast(F, OptionsDialog)
                                                                   D.chkStartMaximized.Checked = True
                                                                   D.chkStartInDirectMode.Checked = True
                                                                   D.chkAllowXmlEditing.Checked = True
                                                                   D.btnOK.PerformClick()
                                                               End Sub)
        ' OK applies the editing option at once, without a restart.
        Assert.True(W.btnWriteXmlToFile.Enabled)
        Answer(Sub() W.btnOptions.PerformClick(), Sub(F)
                                                      DirectCast(F, OptionsDialog).chkAllowXmlEditing.Checked = False
                                                      ' Cancel discards the unchecking, so the new window
                                                      ' below still allows writing.
                                                      Press("Cancel")(F)
                                                  End Sub)
        W.Close()
        W = New MainWindow
        Dim State As FormWindowState
        ' WindowState is recorded during Load, where the maximized start setting must already have
        ' been applied.
        AddHandler W.Load, Sub() State = W.WindowState
        W.Show()
        Assert.Equal(FormWindowState.Maximized, State)
        Assert.Same(W.tabDirect, W.TabControl1.SelectedTab)
        Assert.True(W.WriteXMLToFileToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub ViewTogglesAreRememberedAndModesSwitchTabs()
        Dim W As MainWindow = Start()
        ' Each click toggles one pane, and the restarted window below must bring back all four
        ' choices.
        W.ToolbarToolStripMenuItem.PerformClick()
        W.StatusbarToolStripMenuItem.PerformClick()
        W.XPathQueryWindowToolStripMenuItem.PerformClick()
        W.TextOutputWindowToolStripMenuItem.PerformClick()
        W.Close()
        W = Start()
        Assert.Equal({False, False, True, True}, {W.ToolStrip1.Visible, W.StatusStrip1.Visible, W.SplitContainer1.Panel1Collapsed, W.SplitContainer3.Panel2Collapsed})
        W.DirectToolStripMenuItem.PerformClick()
        Assert.Same(W.tabDirect, W.TabControl1.SelectedTab)
        ' Save Query is disabled in Direct mode and enabled again in Edit mode.
        Assert.False(W.SaveQueryToolStripMenuItem.Enabled)
        W.EditToolStripMenuItem.PerformClick()
        Assert.Same(W.tabEdit, W.TabControl1.SelectedTab)
        Assert.True(W.SaveQueryToolStripMenuItem.Enabled)
    End Sub

    <Fact>
    Public Sub SaveOutputWritesTheOutputPane()
        Dim W As MainWindow = Start()
        Dim Path As String = IO.Path.Combine(Folder, "out.txt")
        Answer(Sub() W.lblSaveOutput.PerformClick(), Pick(Path))
        ' On a fresh start, the output pane holds the placeholder document's XML, and it is
        ' written as it stands.
        Assert.Equal("<EmptyDocument />", IO.File.ReadAllText(Path))
    End Sub

End Class
