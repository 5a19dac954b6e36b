' Runs XPath queries against one in-memory XmlDocument and shows the matches as a tree, an
' attribute list and raw XML text. Queries can come from the edit tab, from the last line of the
' direct tab, or from the history list, and all of them go through DoExecute. DoExecute clears the
' views, records the query in the history list and fills the tree. The tree gets either the
' document element or a "Query" header node above the matched nodes. DoExecute stores the query
' text in LastExecutedQuery and the matches in ResultList, which the tree's select and expand
' handlers read back; tree nodes are built lazily by AddNode and tvElements_BeforeExpand. Query
' text files are loaded and saved on their own, with QueryFilename and QueryChanged keeping the
' window caption in step, while panel visibility persists in the per-user registry and Cfg
' settings decide the start tab and whether XML may be written or attributes edited.
Imports System.Xml
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Public Class MainWindow
    ''' <summary>
    ''' The document that every query runs against. MainWindow_Load gives it a one-element
    ''' placeholder before the first DoExecute, so DocumentElement is available before any source is
    ''' connected.
    ''' </summary>
    Private Dom As XmlDocument
    ''' <summary>
    ''' Text of the query last passed to DoExecute. It is empty after showing the root, and
    ''' tvElements_AfterSelect then blanks the output for the header node.
    ''' </summary>
    Private LastExecutedQuery As String = ""
    ''' <summary>
    ''' Nodes of the last query that matched at least one node, because it is assigned only when
    ''' Count &gt; 0. The "Query" header node's select and expand handlers read it.
    ''' </summary>
    Private ResultList As XmlNodeList
    Private mXmlFilename As String = ""
    Private mQueryFilename As String = ""
    ''' <summary>
    ''' Write through the QueryChanged property rather than this field so that the caption's
    ''' trailing "*" stays in step.
    ''' </summary>
    Private mQueryChanged As Boolean = False

    ''' <summary>
    ''' Slash-joined element path built by tvElements_AfterSelect for the "copy selected path"
    ''' commands. It is overwritten only when a path can be built.
    ''' </summary>
    Private mSelectedPath As String = ""

#Region "Properties"
    ''' <summary>
    ''' Setting the name rebuilds the caption from both the name and the change flag. For example,
    ''' "q.txt" with pending edits gives "XQT - q.txt*", and an empty name with no edits gives
    ''' "XQT".
    ''' </summary>
    Private Property QueryFilename() As String
        Get
            Return mQueryFilename
        End Get
        Set(ByVal value As String)
            mQueryFilename = value
            If mQueryFilename = "" Then
                If mQueryChanged = True Then
                    Me.Text = "XQT*"
                Else
                    Me.Text = "XQT"
                End If
            Else
                If mQueryChanged = True Then
                    Me.Text = "XQT - " & mQueryFilename & "*"
                Else
                    Me.Text = "XQT - " & mQueryFilename
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Uses the same caption logic as QueryFilename, so whichever property is set last, the caption
    ''' reflects both fields.
    ''' </summary>
    Private Property QueryChanged() As Boolean
        Get
            Return mQueryChanged
        End Get
        Set(ByVal value As Boolean)
            mQueryChanged = value
            If mQueryFilename = "" Then
                If mQueryChanged = True Then
                    Me.Text = "XQT*"
                Else
                    Me.Text = "XQT"
                End If
            Else
                If mQueryChanged = True Then
                    Me.Text = "XQT - " & mQueryFilename & "*"
                Else
                    Me.Text = "XQT - " & mQueryFilename
                End If
            End If
        End Set
    End Property

    ''' <summary>
    ''' Also refreshes the status label so that the user always sees which source the queries run
    ''' against.
    ''' </summary>
    Private Property XmlFilename() As String
        Get
            Return mXmlFilename
        End Get
        Set(ByVal Value As String)
            mXmlFilename = Value
            lblXMLFile.Text = "XML Source: " & mXmlFilename
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Does nothing outside the edit tab. A non-blank selection runs only the selected text, so one
    ''' query among several lines can be run on its own.
    ''' </summary>
    Private Sub ExecuteToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExecuteToolStripMenuItem.Click, btnExecute.Click
        If Me.TabControl1.SelectedTab Is Me.tabEdit Then
            If Me.txtInput.SelectedText.Trim = "" Then
                DoExecute(Me.txtInput.Text.Trim)
            Else
                DoExecute(Me.txtInput.SelectedText.Trim)
            End If
        End If
    End Sub

    Private Sub ConnectToXMLSourceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConnectToXMLSourceToolStripMenuItem.Click, btnConnectXmlSource.Click
        Using Dlg As New ConnectToXmlDialog
            If Dlg.ShowDialog(Me, Me.XmlFilename()) = Windows.Forms.DialogResult.OK Then
                Try
                    ' Loading into a temporary document keeps the current Dom and source name
                    ' unchanged if Load throws on a missing or malformed file.
                    Dim Tmp As New XmlDocument
                    ' With no resolver, the load does not fetch external DTDs or entities that the
                    ' file refers to.
                    Tmp.XmlResolver = Nothing
                    Tmp.Load(Dlg.Filename)
                    Me.Dom = Tmp
                    Me.XmlFilename = Dlg.Filename
                    ' Shows the root element of the newly loaded document.
                    DoExecute("")
                Catch ex As Exception
                    MessageBox.Show(ex.Message, "Failed to connect to the selected XML source", Windows.Forms.MessageBoxButtons.OK, Windows.Forms.MessageBoxIcon.Error)
                End Try
            End If
        End Using
    End Sub

    Private Sub MainWindow_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Read initial configuration
        If Cfg.StartMaximized Then
            Me.WindowState = FormWindowState.Maximized
        Else
            Me.WindowState = FormWindowState.Normal
        End If

        'Read the state of all panels
        Me.ToolbarToolStripMenuItem.Checked = CBool(Application.UserAppDataRegistry.GetValue("ViewToolbar", True))
        Me.ToolStrip1.Visible = Me.ToolbarToolStripMenuItem.Checked
        Me.StatusbarToolStripMenuItem.Checked = CBool(Application.UserAppDataRegistry.GetValue("ViewStatusbar", True))
        Me.StatusStrip1.Visible = Me.StatusbarToolStripMenuItem.Checked
        Me.XPathQueryWindowToolStripMenuItem.Checked = CBool(Application.UserAppDataRegistry.GetValue("ViewXPathWindow", True))
        Me.SplitContainer1.Panel1Collapsed = Not Me.XPathQueryWindowToolStripMenuItem.Checked
        Me.TextOutputWindowToolStripMenuItem.Checked = CBool(Application.UserAppDataRegistry.GetValue("ViewTextOutputWindow", True))
        Me.SplitContainer3.Panel2Collapsed = Not Me.TextOutputWindowToolStripMenuItem.Checked

        'Initialize with an empty document
        Dom = New XmlDocument
        Dom.LoadXml("<?xml version=""1.0"" encoding=""utf-8"" ?><EmptyDocument />")
        DoExecute("")

        'Select the starting tab
        If Cfg.StartInDirectMode Then
            Me.TabControl1.SelectedTab = Me.tabDirect
        Else
            Me.TabControl1.SelectedTab = Me.tabEdit
        End If

        ' OptionsToolStripMenuItem_Click re-applies these two lines after the options dialog
        ' closes.
        Me.WriteXMLToFileToolStripMenuItem.Enabled = Cfg.AllowXmlEditing
        Me.btnWriteXmlToFile.Enabled = Cfg.AllowXmlEditing

    End Sub

    ''' <summary>
    ''' Central query runner. It resets every result view, then fills the tree and records the query
    ''' in the history list with its match count, 0 or "Error". The blank query is the exception and
    ''' is not recorded.
    ''' </summary>
    Private Sub DoExecute(ByVal XPath As String)
        Me.LastExecutedQuery = XPath
        ' Old output, attributes and path label are cleared first so nothing from a previous query
        ' survives a failing one.
        Me.txtOutput.Text = ""

        Me.tvElements.Nodes.Clear()
        Me.lvAttributes.Items.Clear()

        Me.lblCopy.Visible = False
        Me.CopySelectedPathToolStripMenuItem.Enabled = False
        Me.lblPath.Text = "Nothing is selected"

        'Empty XPath returns the root element
        If XPath.Trim = "" Then
            'Root element
            AddNode(Me.Dom.DocumentElement, Me.tvElements.Nodes)
            Me.lblResult.Text = "Elements in result: 1"
        Else
            'Execute XPath
            Try
                ' The expression is evaluated with the document element as context. Relative paths
                ' such as "Record" match its children, while absolute paths such as
                ' "/Records/Record" also work. An invalid expression throws and is handled by the
                ' Catch below.
                Dim Result As XmlNodeList = Me.Dom.DocumentElement.SelectNodes(XPath)
                If Result Is Nothing Then
                    Me.lblResult.Text = "Elements in result: 0"
                    AddToHistory(XPath, "0")
                Else
                    'XPath resulted in possibly more than one node
                    If Result.Count = 0 Then
                        Me.lblResult.Text = "Elements in result: 0"
                        AddToHistory(XPath, "0")
                    Else
                        AddToHistory(XPath, Result.Count.ToString)
                        Me.ResultList = Result
                        Me.lblResult.Text = "Elements in result: " & Result.Count.ToString
                        ' The header node is tagged with the string "Query" instead of an XmlNode,
                        ' which is how the select and expand handlers tell it apart from result
                        ' nodes. Image index 3 marks it.
                        Dim Query As TreeNode = Me.tvElements.Nodes.Add(XPath.Trim)
                        Query.Tag = "Query"
                        Query.ImageIndex = 3
                        Query.SelectedImageIndex = 3
                        'Add all elements to the tree
                        Me.tvElements.BeginUpdate()
                        For Each Xn As XmlNode In Result
                            AddNode(Xn, Query.Nodes)
                        Next
                        Me.tvElements.EndUpdate()
                        ' Expanding raises tvElements_BeforeExpand, which clears the header's
                        ' children and rebuilds them from ResultList.
                        Query.Expand()
                    End If
                End If
            Catch ex As Exception
                ' Failing expressions still enter the history, marked "Error", and the exception
                ' text is shown in the output pane.
                AddToHistory(XPath, "Error")
                Me.lblResult.Text = "Elements in result: [Error]"
                Me.txtOutput.Text = "XPath failed." & vbCrLf & vbCrLf & ex.Message
            End Try
        End If

        'Select the first node
        If Me.tvElements.Nodes.Count > 0 Then
            Me.tvElements.SelectedNode = Me.tvElements.Nodes(0)
            Me.tvElements.SelectedNode.EnsureVisible()
        End If
    End Sub

    ''' <summary>
    ''' Updates the attribute list, output text and path label for the selected tree node. The first
    ''' block handles content and the second handles the path label.
    ''' </summary>
    Private Sub tvElements_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvElements.AfterSelect
        Me.lvAttributes.Items.Clear()
        'Fill the list view with all attributes
        If Me.tvElements.SelectedNode IsNot Nothing Then
            ' For XML nodes, each attribute becomes a row holding its name and value. The
            ' XmlAttribute is kept in Tag so the attribute handlers can view or edit it later.
            If TypeOf (Me.tvElements.SelectedNode.Tag) Is XmlNode Then
                Dim Item As XmlNode = CType(Me.tvElements.SelectedNode.Tag, XmlNode)
                If Item.Attributes IsNot Nothing Then
                    For Each Att As XmlAttribute In Item.Attributes
                        Dim X As ListViewItem = Me.lvAttributes.Items.Add(Att.Name)
                        If Att.Value Is Nothing Then
                            X.SubItems.Add("")
                        Else
                            X.SubItems.Add(Att.Value)
                        End If
                        X.ImageIndex = 2
                        X.Tag = Att
                    Next
                End If
                Me.txtOutput.Text = Item.OuterXml
            ElseIf TypeOf (Me.tvElements.SelectedNode.Tag) Is String Then
                Dim State As String = CStr(Me.tvElements.SelectedNode.Tag)
                If State = "Query" Then
                    If Me.LastExecutedQuery = "" Then
                        Me.txtOutput.Text = ""
                    Else
                        'Show the result of the last executed query
                        Dim SB As New StringBuilder
                        If ResultList Is Nothing Then
                            SB.AppendLine("The following query gave no result:")
                        ElseIf Me.ResultList.Count = 0 Then
                            SB.AppendLine("The following query gave no result:")
                            SB.AppendLine()
                            SB.AppendLine(Me.LastExecutedQuery)
                        Else
                            ' For example, 3 matches give a count line, a blank line and the
                            ' query, then each node's OuterXml preceded by a blank line.
                            SB.AppendLine("The following query gave " & Me.ResultList.Count.ToString & " nodes:")
                            SB.AppendLine()
                            SB.AppendLine(Me.LastExecutedQuery)
                            For Each Xn As XmlNode In Me.ResultList
                                SB.AppendLine()
                                SB.AppendLine(Xn.OuterXml)
                            Next
                        End If
                        Me.txtOutput.Text = SB.ToString
                    End If
                End If
            End If
        End If

        If Me.tvElements.SelectedNode Is Nothing Then
            Me.lblCopy.Visible = False
            Me.CopySelectedPathToolStripMenuItem.Enabled = False
            Me.lblPath.Text = "Nothing is selected"
        Else
            If TypeOf (Me.tvElements.SelectedNode.Tag) Is XmlNode Then
                'The selected item is an XmlNode
                If Me.tvElements.SelectedNode.Parent Is Nothing Then
                    Me.lblCopy.Visible = False
                    Me.CopySelectedPathToolStripMenuItem.Enabled = False
                    Me.lblPath.Text = "Root element"
                Else
                    Dim CurrentElementname As String = CType(Me.tvElements.SelectedNode.Tag, XmlNode).Name
                    ' Names beginning with "#" belong to non-element nodes such as #text or
                    ' #comment, so only the name is shown and copying is disabled.
                    If CurrentElementname.StartsWith("#") Then
                        Me.lblCopy.Visible = False
                        Me.CopySelectedPathToolStripMenuItem.Enabled = False
                        Me.lblPath.Text = CurrentElementname
                    Else
                        Me.lblCopy.Visible = True
                        Me.CopySelectedPathToolStripMenuItem.Enabled = True
                        ' Walks up the tree, prepending each ancestor's name but skipping the
                        ' top-level node, whether that is the root element or the query header.
                        ' Selecting Title under Records > Record gives "Record/Title". This
                        ' matches DoExecute, which evaluates paths relative to the document
                        ' element.
                        Dim S As String = CurrentElementname
                        Dim X As TreeNode = Me.tvElements.SelectedNode
                        Do While X.Parent IsNot Nothing
                            X = X.Parent
                            If X.Parent IsNot Nothing Then
                                Dim ElementName As String = ""
                                If TypeOf (X.Tag) Is XmlNode Then
                                    ElementName = CType(X.Tag, XmlNode).Name
                                End If
                                ' An ancestor whose Tag is not an XmlNode contributes an empty
                                ' name.
                                S = ElementName & "/" & S
                            End If
                        Loop
                        Me.lblPath.Text = S
                        Me.mSelectedPath = S
                    End If
                End If
            Else
                Me.lblCopy.Visible = False
                Me.CopySelectedPathToolStripMenuItem.Enabled = False
                Me.lblPath.Text = "Selected item is not an XML node"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records a query and its result text in the history list, which holds one row per query text.
    ''' Matching is exact and case-sensitive.
    ''' </summary>
    Private Sub AddToHistory(ByVal Query As String, ByVal Result As String)
        'Check if query allready exist
        Me.lvQueryHistory.SelectedItems.Clear()
        For Each Li As ListViewItem In Me.lvQueryHistory.Items
            If Li.Text = Query Then
                Li.Selected = True
                Li.Focused = True
                Li.EnsureVisible()

                'Update the result
                Li.SubItems(1).Text = Result

                Exit Sub
            End If
        Next

        'Add notation to History
        Dim Nd As ListViewItem = Me.lvQueryHistory.Items.Add(Query)
        Nd.SubItems.Add(Result)
        Nd.EnsureVisible()
        Nd.Selected = True
        Nd.Focused = True
    End Sub

    Private Sub ShowRootToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShowRootToolStripMenuItem.Click, btnRoot.Click
        DoExecute("")
    End Sub

    ''' <summary>
    ''' Add a node to the TreeNodesCollection. Child nodes are added when the tree node is expanded.
    ''' </summary>
    Private Function AddNode(ByVal Xn As XmlNode, ByVal TreeNodesCollection As TreeNodeCollection) As TreeNode
        ' Image index 0 is used for elements and other nodes, and 1 for text nodes.
        Dim ImageIndex As Integer = 0
        Dim ChildCount As Integer
        Dim InnerText As String = ""
        Dim Sb As New StringBuilder
        ' Text nodes are labelled with their text instead of the name "#text".
        If Xn.Name = "#text" Then
            ImageIndex = 1
            Sb.Append(Xn.InnerText)
        Else
            Sb.Append(Xn.Name)
        End If
        ChildCount = 0
        InnerText = ""
        If Xn.ChildNodes IsNot Nothing Then
            ' Only children whose names do not start with "#" count as children. The trimmed text
            ' of the last #text child becomes the label suffix. For example, <Item
            ' a="1">abc</Item> is labelled "Item (1 attributes): abc".
            For Each Xnd As XmlNode In Xn.ChildNodes
                If Not Xnd.Name.StartsWith("#") Then
                    ChildCount = ChildCount + 1
                Else
                    If Xnd.Name = "#text" AndAlso Xnd.InnerText IsNot Nothing Then
                        InnerText = Xnd.InnerText.Trim
                    End If
                End If
            Next
            If ChildCount > 0 Then
                Sb.Append(" (" & CStr(ChildCount) & " children)")
            End If
        End If
        If Xn.Attributes IsNot Nothing AndAlso Xn.Attributes.Count > 0 Then
            Sb.Append(" (" & Xn.Attributes.Count.ToString & " attributes)")
        End If
        If InnerText <> "" Then
            Sb.Append(": " & InnerText)
        End If
        Dim Nd As TreeNode = TreeNodesCollection.Add(Sb.ToString)
        Nd.Tag = Xn
        ' Any node with child nodes, text included, gets one placeholder child tagged "Dummy" so
        ' the tree shows an expand button. tvElements_BeforeExpand replaces it with the real
        ' children.
        If Xn.ChildNodes.Count > 0 Then
            Dim Dummy As TreeNode = Nd.Nodes.Add("Dummy")
            Dummy.Tag = "Dummy"
        End If
        Nd.ImageIndex = ImageIndex
        Nd.SelectedImageIndex = ImageIndex
        Return Nd
    End Function

    ''' <summary>
    ''' Rebuilds the children on every expansion from the XmlNode in Tag, or from ResultList for the
    ''' query header. Clearing first removes the "Dummy" placeholder or earlier children.
    ''' </summary>
    Private Sub tvElements_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles tvElements.BeforeExpand
        If e.Node IsNot Nothing AndAlso e.Node.Tag IsNot Nothing Then
            e.Node.Nodes.Clear()
            If TypeOf (e.Node.Tag) Is XmlNode Then
                Dim ParentNode As XmlNode = CType(e.Node.Tag, XmlNode)
                If ParentNode.ChildNodes.Count > 0 Then
                    For Each Xn As XmlNode In ParentNode.ChildNodes
                        AddNode(Xn, e.Node.Nodes)
                    Next
                End If
            ElseIf TypeOf (e.Node.Tag) Is String Then
                Dim State As String = CStr(e.Node.Tag)
                ' If ResultList is Nothing, the header is simply left empty after the clear.
                If State = "Query" AndAlso Me.ResultList IsNot Nothing Then
                    For Each Xn As XmlNode In Me.ResultList
                        AddNode(Xn, e.Node.Nodes)
                    Next
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each view toggle flips its menu check, applies it to the panel and stores it under the
    ''' registry key that MainWindow_Load reads.
    ''' </summary>
    Private Sub ToolbarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolbarToolStripMenuItem.Click
        Me.ToolbarToolStripMenuItem.Checked = Not Me.ToolbarToolStripMenuItem.Checked
        Me.ToolStrip1.Visible = Me.ToolbarToolStripMenuItem.Checked
        Application.UserAppDataRegistry.SetValue("ViewToolbar", Me.ToolbarToolStripMenuItem.Checked)
    End Sub

    Private Sub StatusbarToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StatusbarToolStripMenuItem.Click
        Me.StatusbarToolStripMenuItem.Checked = Not Me.StatusbarToolStripMenuItem.Checked
        Me.StatusStrip1.Visible = Me.StatusbarToolStripMenuItem.Checked
        Application.UserAppDataRegistry.SetValue("ViewStatusbar", Me.StatusbarToolStripMenuItem.Checked)
    End Sub

    Private Sub XPathQueryWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XPathQueryWindowToolStripMenuItem.Click
        Me.XPathQueryWindowToolStripMenuItem.Checked = Not Me.XPathQueryWindowToolStripMenuItem.Checked
        Me.SplitContainer1.Panel1Collapsed = Not Me.XPathQueryWindowToolStripMenuItem.Checked
        Application.UserAppDataRegistry.SetValue("ViewXPathWindow", Me.XPathQueryWindowToolStripMenuItem.Checked)
    End Sub

    Private Sub TextOutputWindowToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextOutputWindowToolStripMenuItem.Click
        Me.TextOutputWindowToolStripMenuItem.Checked = Not Me.TextOutputWindowToolStripMenuItem.Checked
        Me.SplitContainer3.Panel2Collapsed = Not Me.TextOutputWindowToolStripMenuItem.Checked
        Application.UserAppDataRegistry.SetValue("ViewTextOutputWindow", Me.TextOutputWindowToolStripMenuItem.Checked)
    End Sub

    ''' <summary>
    ''' Any error from refreshing or focusing is ignored, so showing the form cannot fail on it.
    ''' </summary>
    Private Sub MainWindow_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try
            'Force a refresh when the form is shown
            Me.Refresh()
            Me.txtInput.Focus()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Check marks are synced with the current tab each time the menu opens rather than on every
    ''' tab change.
    ''' </summary>
    Private Sub ModeToolStripMenuItem_DropDownOpening(ByVal sender As Object, ByVal e As System.EventArgs) Handles ModeToolStripMenuItem.DropDownOpening
        If Me.TabControl1.SelectedTab Is Me.tabEdit Then
            Me.EditToolStripMenuItem.Checked = True
            Me.DirectToolStripMenuItem.Checked = False
        ElseIf Me.TabControl1.SelectedTab Is Me.tabDirect Then
            Me.EditToolStripMenuItem.Checked = False
            Me.DirectToolStripMenuItem.Checked = True
        End If
    End Sub

    Private Sub EditToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripMenuItem.Click
        Me.TabControl1.SelectedTab = Me.tabEdit
    End Sub

    Private Sub DirectToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DirectToolStripMenuItem.Click
        Me.TabControl1.SelectedTab = Me.tabDirect
    End Sub

    ''' <summary>
    ''' The version text comes from the application's product version.
    ''' </summary>
    Private Sub AboutXQTToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutXQTToolStripMenuItem.Click
        MessageBox.Show("XQT version " & Application.ProductVersion & " developed by Jane Sample." & vbCrLf & vbCrLf & "http://www.sample-vendor.example/", "About XQT", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    Private Sub CloseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CloseToolStripMenuItem.Click
        Me.Close()
    End Sub

    Private Sub LoadQueryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LoadQueryToolStripMenuItem.Click, btnOpen.Click
        DoLoad()
    End Sub

    Private Sub SaveQueryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveQueryToolStripMenuItem.Click, btnSave.Click
        DoSave()
    End Sub

    Private Sub SaveQueryAsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveQueryAsToolStripMenuItem.Click
        DoSaveAs()
    End Sub

    ''' <summary>
    ''' Yes saves first and aborts if the save fails or is cancelled. No discards the changes, and
    ''' Cancel keeps everything.
    ''' </summary>
    Private Sub NewQueryToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NewQueryToolStripMenuItem.Click
        If Me.QueryChanged Then
            Dim Res As DialogResult = MessageBox.Show("Current query file has changed. Do you want to save it?", "New query", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
            If Res = Windows.Forms.DialogResult.Yes Then
                If Not DoSave() Then Exit Sub
            ElseIf Res = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
        End If
        ' Clearing the text raises txtInput_TextChanged, which marks the query as changed, so the
        ' flag is reset afterwards.
        Me.txtInput.Text = ""
        Me.QueryFilename = ""
        Me.QueryChanged = False
    End Sub

    ''' <summary>
    ''' Returns True only when the query text was written. An unnamed query goes through DoSaveAs,
    ''' so a cancelled dialog also returns False.
    ''' </summary>
    Private Function DoSave() As Boolean
        If Me.QueryFilename = "" Then
            Return DoSaveAs()
        Else
            Try
                ' Append is False, so an existing file is overwritten with the query text encoded
                ' as UTF-8.
                Using SW As New StreamWriter(Me.QueryFilename, False, System.Text.Encoding.UTF8)
                    SW.Write(txtInput.Text)
                    SW.Flush()
                    SW.Close()
                End Using
                Me.QueryChanged = False
                Return True
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Save query failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Return False
            End Try
        End If
    End Function

    ''' <summary>
    ''' Switches to the edit tab because txtInput is what gets saved. A cancelled dialog returns
    ''' False so callers such as NewQueryToolStripMenuItem_Click can abort.
    ''' </summary>
    Private Function DoSaveAs() As Boolean
        Me.TabControl1.SelectedTab = Me.tabEdit
        Try
            Using SFD As New SaveFileDialog
                SFD.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
                SFD.Title = "Open query"
                If SFD.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Return False
                Using SW As New StreamWriter(SFD.FileName, False, System.Text.Encoding.UTF8)
                    SW.Write(Me.txtInput.Text)
                    SW.Flush()
                    SW.Close()
                End Using
                ' The chosen path becomes the query's file name, so later saves reuse it without
                ' asking.
                Me.QueryFilename = SFD.FileName
                Me.QueryChanged = False
                Return True
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Save query failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Replaces the edit tab's text with a chosen file. Nothing changes if the dialog is cancelled
    ''' or the read fails.
    ''' </summary>
    Private Sub DoLoad()
        'Force the tab to change to edit mode
        Me.TabControl1.SelectedTab = Me.tabEdit

        Try
            Dim Contents As String = ""
            Using OFD As New OpenFileDialog
                OFD.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
                OFD.Title = "Open query"
                If OFD.ShowDialog(Me) <> Windows.Forms.DialogResult.OK Then Exit Sub
                ' The True argument lets the reader detect the encoding from a byte order mark.
                Using SR As New StreamReader(OFD.FileName, True)
                    Contents = SR.ReadToEnd()
                    SR.Close()
                End Using
                ' Setting the text raises TextChanged and marks the query as changed. The flag is
                ' cleared last so the caption ends without "*".
                Me.txtInput.Text = Contents
                Me.QueryFilename = OFD.FileName
                Me.QueryChanged = False
            End Using
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Open query failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Private Sub txtInput_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtInput.TextChanged
        Me.QueryChanged = True
    End Sub

    ''' <summary>
    ''' In the direct tab, Enter runs the line just before the caret. For example, with "a" and
    ''' "Record" on separate lines and the caret at the end, the command is "Record".
    ''' </summary>
    Private Sub txtDirect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtDirect.KeyDown
        If e.KeyCode = Keys.Enter Then
            'Read the last line
            Dim S As String = Me.txtDirect.Text.Substring(0, Me.txtDirect.SelectionStart)
            ' Splitting on "\n" alone leaves a trailing "\r" on earlier lines. Trim removes it
            ' from the chosen line.
            Dim Lines() As String = Regex.Split(S, "\n")
            Dim Command As String = Lines(Lines.Length - 1).Trim
            If Command <> "" Then
                ' The prefix check is case-insensitive. Every other non-empty line is treated as
                ' an XPath expression.
                If Command.ToLower.StartsWith("connectexample ") Then
                    'Execute an example
                    Dim ExampleName As String = GetLastPart(Command)
                    If String.Compare(ExampleName, "RecordCollection", True) = 0 Then
                        ' A label instead of a path is stored as the source name. Writing it to a
                        ' file later strips spaces and colons to give "ExampleRecordCollection".
                        Me.XmlFilename = "Example: RecordCollection"
                        ' Builds a fixed sample document: a Records root holding three Record
                        ' elements, each with an ID attribute and Title, Artist, Year and Tracks
                        ' children. Each Track carries a Sequence attribute.
                        Dim SB As New StringBuilder
                        SB.Append("<?xml version=""1.0"" encoding=""utf-8"" ?><Records>")
                        SB.Append("<Record ID=""6112"">")
                        SB.Append("<Title>A Night at the Opera</Title>")
                        SB.Append("<Artist>Queen</Artist>")
                        SB.Append("<Year>1975</Year>")
                        SB.Append("<Tracks>")
                        SB.Append("<Track Sequence=""1"">Death on Two Legs (Dedicated to...)</Track>")
                        SB.Append("<Track Sequence=""2"">Lazing on a Sunday Afternoon</Track>")
                        SB.Append("<Track Sequence=""3"">I'm in Love with My Car</Track>")
                        SB.Append("<Track Sequence=""4"">You're My Best Friend</Track>")
                        SB.Append("<Track Sequence=""5"">'39</Track>")
                        SB.Append("<Track Sequence=""6"">Sweet Lady</Track>")
                        SB.Append("<Track Sequence=""7"">Seaside Rendezvous</Track>")
                        SB.Append("<Track Sequence=""8"">The Prophet's Song</Track>")
                        SB.Append("<Track Sequence=""9"">Love of My Life</Track>")
                        SB.Append("<Track Sequence=""10"">Good Company</Track>")
                        SB.Append("<Track Sequence=""11"">Bohemian Rhapsody</Track>")
                        SB.Append("<Track Sequence=""12"">God Save the Queen</Track>")
                        SB.Append("</Tracks>")
                        SB.Append("</Record>")
                        SB.Append("<Record ID=""7575"">")
                        SB.Append("<Title>Amused to Death</Title>")
                        SB.Append("<Artist>Roger Waters</Artist>")
                        SB.Append("<Year>1992</Year>")
                        SB.Append("<Tracks>")
                        SB.Append("<Track Sequence=""1"">The Ballad of Bill Hubbard</Track>")
                        SB.Append("<Track Sequence=""2"">What God Wants, Part I</Track>")
                        SB.Append("<Track Sequence=""3"">Perfect Sense, Part I</Track>")
                        SB.Append("<Track Sequence=""4"">Perfect Sense, Part II</Track>")
                        SB.Append("<Track Sequence=""5"">The Bravery of Being Out of Range</Track>")
                        SB.Append("<Track Sequence=""6"">Late Home Tonight, Part I</Track>")
                        SB.Append("<Track Sequence=""7"">Late Home Tonight, Part II</Track>")
                        SB.Append("<Track Sequence=""8"">Too Much Rope</Track>")
                        SB.Append("<Track Sequence=""9"">What God Wants, Part II</Track>")
                        SB.Append("<Track Sequence=""10"">What God Wants, Part III</Track>")
                        SB.Append("<Track Sequence=""11"">Watching TV</Track>")
                        SB.Append("<Track Sequence=""12"">Three Wishes</Track>")
                        SB.Append("<Track Sequence=""13"">It's a Miracle</Track>")
                        SB.Append("<Track Sequence=""14"">Amused to Death</Track>")
                        SB.Append("</Tracks>")
                        SB.Append("</Record>")
                        SB.Append("<Record ID=""3167"">")
                        SB.Append("<Title>Journey</Title>")
                        SB.Append("<Artist>Journey</Artist>")
                        SB.Append("<Year>1975</Year>")
                        SB.Append("<Tracks>")
                        SB.Append("<Track Sequence=""1"">Of a Lifetime</Track>")
                        SB.Append("<Track Sequence=""2"">In the Morning Day</Track>")
                        SB.Append("<Track Sequence=""3"">Kohoutek</Track>")
                        SB.Append("<Track Sequence=""4"">To Play Some Music</Track>")
                        SB.Append("<Track Sequence=""5"">Topaz</Track>")
                        SB.Append("<Track Sequence=""6"">In My Lonely Feeling/Conversations</Track>")
                        SB.Append("<Track Sequence=""7"">Mystery Mountain</Track>")
                        SB.Append("</Tracks>")
                        SB.Append("</Record>")
                        SB.Append("</Records>")
                        ' Loads into the existing Dom, replacing its content, then shows the new
                        ' root.
                        Dom.LoadXml(SB.ToString)
                        DoExecute("")
                    Else
                        MessageBox.Show("No such example.", "Open example failed", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    DoExecute(Command)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Splits on single whitespace characters and returns the last piece. "connectexample
    ''' RecordCollection" gives "RecordCollection". Any exception yields an empty string.
    ''' </summary>
    Private Function GetLastPart(ByVal Command As String) As String
        Try
            Dim Parts() As String = Regex.Split(Command, "\s")
            Return Parts(Parts.Length - 1).Trim
        Catch ex As Exception

        End Try
        Return ""
    End Function

    ''' <summary>
    ''' The options dialog may change Cfg.AllowXmlEditing, so the write commands are re-enabled or
    ''' disabled once it closes.
    ''' </summary>
    Private Sub OptionsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptionsToolStripMenuItem.Click, btnOptions.Click
        Using Dlg As New OptionsDialog
            Dlg.ShowDialog(Me)
        End Using
        Me.WriteXMLToFileToolStripMenuItem.Enabled = Cfg.AllowXmlEditing
        Me.btnWriteXmlToFile.Enabled = Cfg.AllowXmlEditing
    End Sub

    ''' <summary>
    ''' Also handles clicks on the tab strip, so focus moves to the tab's text box even when the tab
    ''' does not change.
    ''' </summary>
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.Click, TabControl1.SelectedIndexChanged
        Try
            If Me.TabControl1.SelectedTab Is Me.tabEdit Then
                Me.txtInput.Focus()
            ElseIf Me.TabControl1.SelectedTab Is Me.tabDirect Then
                Me.txtDirect.Focus()
            End If
        Catch ex As Exception

        End Try

        ' Execute and the query-file commands work on txtInput, so they are enabled only while the
        ' edit tab is shown.
        Me.btnExecute.Enabled = Me.TabControl1.SelectedTab Is Me.tabEdit
        Me.ExecuteToolStripMenuItem.Enabled = Me.btnExecute.Enabled
        Me.NewQueryToolStripMenuItem.Enabled = Me.btnExecute.Enabled
        Me.LoadQueryToolStripMenuItem.Enabled = Me.btnExecute.Enabled
        Me.SaveQueryAsToolStripMenuItem.Enabled = Me.btnExecute.Enabled
        Me.SaveQueryToolStripMenuItem.Enabled = Me.btnExecute.Enabled
    End Sub

    ''' <summary>
    ''' The status label explains what a double click does in the lower tab that is now visible.
    ''' </summary>
    Private Sub TabControl2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl2.SelectedIndexChanged
        If Me.TabControl2.SelectedTab Is Me.tabAttributes Then
            Me.lblAttStatus.Text = "Attributes (double click to view)"
        ElseIf Me.TabControl2.SelectedTab Is Me.tabQueryHistory Then
            Me.lblAttStatus.Text = "Query history (double click to execute)"
        End If
    End Sub

    ''' <summary>
    ''' Enter re-runs the first selected history query. AddToHistory then updates that same row's
    ''' result instead of adding a new one.
    ''' </summary>
    Private Sub lvQueryHistory_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles lvQueryHistory.KeyPress
        If e.KeyChar = ControlChars.Cr AndAlso Me.lvQueryHistory.SelectedItems.Count > 0 Then
            DoExecute(Me.lvQueryHistory.SelectedItems(0).Text)
        End If
    End Sub

    Private Sub lvQueryHistory_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvQueryHistory.MouseDoubleClick
        ' Only a double click on an actual row runs a query. Empty space in the list is ignored.
        Dim X As ListViewItem = Me.lvQueryHistory.GetItemAt(e.X, e.Y)
        If X IsNot Nothing Then
            DoExecute(X.Text)
        End If
    End Sub

    Private Sub WriteXMLToFileToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteXMLToFileToolStripMenuItem.Click, btnWriteXmlToFile.Click
        If Cfg.AllowXmlEditing Then
            ' The startup placeholder document has no source name, so it cannot be written.
            If Me.XmlFilename = "" Then
                MessageBox.Show("No XML-data is present.", "Cannot write XML to file", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If
            Using SFD As New SaveFileDialog
                Try
                    ' FileInfo proposes just the file name. If it rejects the text, such as an
                    ' example label with a colon, the raw text is used instead, and spaces and
                    ' colons are then removed.
                    Dim Fi As New IO.FileInfo(Me.XmlFilename)
                    SFD.FileName = Fi.Name
                Catch ex As Exception
                    SFD.FileName = Me.XmlFilename
                End Try
                SFD.FileName = SFD.FileName.Replace(" ", "")
                SFD.FileName = SFD.FileName.Replace(":", "")
                SFD.Title = "Write current XML document to file"
                SFD.Filter = "XML-files (*.xml)|*.xml|All files (*.*)|*.*"
                If SFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                    Try
                        ' Saves the in-memory Dom, so any attribute edits made through
                        ' EditAttributeDialog are included.
                        Me.Dom.Save(SFD.FileName)
                    Catch ex As Exception
                        MessageBox.Show("The document could not be written to the file you selected.", "Write failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try
                End If
            End Using
        Else
            MessageBox.Show("Your current settings does not allow XML editing.", "Write XML to file", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Enter on an attribute row opens the editor when editing is allowed, otherwise a read-only
    ''' message box.
    ''' </summary>
    Private Sub lvAttributes_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lvAttributes.KeyDown
        If e.KeyCode = Keys.Enter AndAlso Me.lvAttributes.SelectedItems.Count > 0 Then
            Dim SelectedItem As ListViewItem = Me.lvAttributes.SelectedItems(0)
            If SelectedItem IsNot Nothing Then
                ' Tag holds the XmlAttribute stored by tvElements_AfterSelect.
                Dim SelectedNode As XmlAttribute = CType(SelectedItem.Tag, XmlAttribute)
                If Cfg.AllowXmlEditing Then
                    'Edit node
                    DoEditAttribute(SelectedItem, SelectedNode)
                Else
                    MessageBox.Show("Name: """ & SelectedNode.Name & """" & vbCrLf & "Value: """ & SelectedNode.Value & """", "Attribute", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If
    End Sub

    Private Sub lvAttributes_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvAttributes.MouseDoubleClick
        Dim SelectedItem As ListViewItem = Me.lvAttributes.GetItemAt(e.X, e.Y)
        If SelectedItem IsNot Nothing Then
            Dim SelectedNode As XmlAttribute = CType(SelectedItem.Tag, XmlAttribute)
            If Cfg.AllowXmlEditing Then
                'Edit node
                DoEditAttribute(SelectedItem, SelectedNode)
            Else
                MessageBox.Show("Name: """ & SelectedNode.Name & """" & vbCrLf & "Value: """ & SelectedNode.Value & """", "Attribute", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The dialog receives the XmlAttribute itself. After OK, the list cell is refreshed from the
    ''' attribute's current value.
    ''' </summary>
    Private Sub DoEditAttribute(ByVal Li As ListViewItem, ByVal A As XmlAttribute)
        Using Dlg As New EditAttributeDialog
            If Dlg.ShowDialog(Me, A) = Windows.Forms.DialogResult.OK Then
                Li.SubItems(1).Text = A.Value
            End If
        End Using
    End Sub

    ''' <summary>
    ''' Selects the node under the mouse on any button press, so a right-click context menu acts on
    ''' the clicked node.
    ''' </summary>
    Private Sub tvElements_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvElements.MouseDown
        Dim Nd As TreeNode = Me.tvElements.GetNodeAt(e.Location)
        If Nd IsNot Nothing Then
            Me.tvElements.SelectedNode = Nd
        End If
    End Sub

    ''' <summary>
    ''' Copies the path built by the most recent path-producing selection in tvElements_AfterSelect.
    ''' </summary>
    Private Sub CopySelectedPathToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CopySelectedPathToolStripMenuItem.Click, lblCopy.Click
        Clipboard.SetText(Me.mSelectedPath)
    End Sub

    ''' <summary>
    ''' The wait cursor is reset on both the success and failure paths.
    ''' </summary>
    Private Sub lblSaveOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSaveOutput.Click
        Using SFD As New SaveFileDialog
            SFD.Filter = "Text files (*.txt)|*.txt"
            SFD.Title = "Save current output"
            If SFD.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.Cursor = Cursors.WaitCursor
                Try
                    Using SW As New StreamWriter(SFD.FileName, False, System.Text.Encoding.UTF8)
                        SW.Write(txtOutput.Text)
                        SW.Flush()
                        SW.Close()
                    End Using
                Catch ex As Exception
                    Me.Cursor = Cursors.Default
                    MessageBox.Show("Failed to save output window.", "Save current output", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End Try
                Me.Cursor = Cursors.Default
            End If
        End Using
    End Sub

End Class
