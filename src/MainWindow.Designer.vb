<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainWindow))
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ConnectToXMLSourceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.WriteXMLToFileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator
        Me.NewQueryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LoadQueryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveQueryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveQueryAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.CloseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.CopySelectedPathToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.QueryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExecuteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ShowRootToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DirectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolbarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StatusbarToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.XPathQueryWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TextOutputWindowToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OptionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AboutXQTToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip
        Me.btnConnectXmlSource = New System.Windows.Forms.ToolStripButton
        Me.btnWriteXmlToFile = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOpen = New System.Windows.Forms.ToolStripButton
        Me.btnSave = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.btnExecute = New System.Windows.Forms.ToolStripButton
        Me.btnRoot = New System.Windows.Forms.ToolStripButton
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.btnOptions = New System.Windows.Forms.ToolStripButton
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.lblResult = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblXMLFile = New System.Windows.Forms.ToolStripStatusLabel
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.tabEdit = New System.Windows.Forms.TabPage
        Me.txtInput = New System.Windows.Forms.TextBox
        Me.tabDirect = New System.Windows.Forms.TabPage
        Me.txtDirect = New System.Windows.Forms.TextBox
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer
        Me.tvElements = New System.Windows.Forms.TreeView
        Me.StatusStrip2 = New System.Windows.Forms.StatusStrip
        Me.lblCopy = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblPath = New System.Windows.Forms.ToolStripStatusLabel
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer
        Me.TabControl2 = New System.Windows.Forms.TabControl
        Me.tabAttributes = New System.Windows.Forms.TabPage
        Me.lvAttributes = New System.Windows.Forms.ListView
        Me.colAttName = New System.Windows.Forms.ColumnHeader
        Me.colAttValue = New System.Windows.Forms.ColumnHeader
        Me.tabQueryHistory = New System.Windows.Forms.TabPage
        Me.lvQueryHistory = New System.Windows.Forms.ListView
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader
        Me.StatusStrip4 = New System.Windows.Forms.StatusStrip
        Me.lblAttStatus = New System.Windows.Forms.ToolStripStatusLabel
        Me.txtOutput = New System.Windows.Forms.TextBox
        Me.StatusStrip3 = New System.Windows.Forms.StatusStrip
        Me.lblSaveOutput = New System.Windows.Forms.ToolStripStatusLabel
        Me.lblOutput = New System.Windows.Forms.ToolStripStatusLabel
        Me.MenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.tabEdit.SuspendLayout()
        Me.tabDirect.SuspendLayout()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.StatusStrip2.SuspendLayout()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.tabAttributes.SuspendLayout()
        Me.tabQueryHistory.SuspendLayout()
        Me.StatusStrip4.SuspendLayout()
        Me.StatusStrip3.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem1, Me.QueryToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(991, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConnectToXMLSourceToolStripMenuItem, Me.WriteXMLToFileToolStripMenuItem, Me.ToolStripMenuItem2, Me.NewQueryToolStripMenuItem, Me.LoadQueryToolStripMenuItem, Me.SaveQueryToolStripMenuItem, Me.SaveQueryAsToolStripMenuItem, Me.ToolStripMenuItem3, Me.CloseToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        '
        'ConnectToXMLSourceToolStripMenuItem
        '
        Me.ConnectToXMLSourceToolStripMenuItem.Image = My.Resources.Resources.XMLFileHS
        Me.ConnectToXMLSourceToolStripMenuItem.Name = "ConnectToXMLSourceToolStripMenuItem"
        Me.ConnectToXMLSourceToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F2), System.Windows.Forms.Keys)
        Me.ConnectToXMLSourceToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.ConnectToXMLSourceToolStripMenuItem.Text = "&Connect to XML source..."
        '
        'WriteXMLToFileToolStripMenuItem
        '
        Me.WriteXMLToFileToolStripMenuItem.Image = My.Resources.Resources.down16
        Me.WriteXMLToFileToolStripMenuItem.Name = "WriteXMLToFileToolStripMenuItem"
        Me.WriteXMLToFileToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.WriteXMLToFileToolStripMenuItem.Text = "Write XML to file..."
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(250, 6)
        '
        'NewQueryToolStripMenuItem
        '
        Me.NewQueryToolStripMenuItem.Image = My.Resources.Resources.NewDocumentHS
        Me.NewQueryToolStripMenuItem.Name = "NewQueryToolStripMenuItem"
        Me.NewQueryToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.NewQueryToolStripMenuItem.Text = "New query"
        '
        'LoadQueryToolStripMenuItem
        '
        Me.LoadQueryToolStripMenuItem.Image = My.Resources.Resources.openHS
        Me.LoadQueryToolStripMenuItem.Name = "LoadQueryToolStripMenuItem"
        Me.LoadQueryToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.LoadQueryToolStripMenuItem.Text = "&Load query..."
        '
        'SaveQueryToolStripMenuItem
        '
        Me.SaveQueryToolStripMenuItem.Image = My.Resources.Resources.saveHS
        Me.SaveQueryToolStripMenuItem.Name = "SaveQueryToolStripMenuItem"
        Me.SaveQueryToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.SaveQueryToolStripMenuItem.Text = "&Save query"
        '
        'SaveQueryAsToolStripMenuItem
        '
        Me.SaveQueryAsToolStripMenuItem.Name = "SaveQueryAsToolStripMenuItem"
        Me.SaveQueryAsToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.SaveQueryAsToolStripMenuItem.Text = "Save query as..."
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(250, 6)
        '
        'CloseToolStripMenuItem
        '
        Me.CloseToolStripMenuItem.Name = "CloseToolStripMenuItem"
        Me.CloseToolStripMenuItem.Size = New System.Drawing.Size(253, 22)
        Me.CloseToolStripMenuItem.Text = "Close"
        '
        'EditToolStripMenuItem1
        '
        Me.EditToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CopySelectedPathToolStripMenuItem})
        Me.EditToolStripMenuItem1.Name = "EditToolStripMenuItem1"
        Me.EditToolStripMenuItem1.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem1.Text = "&Edit"
        '
        'CopySelectedPathToolStripMenuItem
        '
        Me.CopySelectedPathToolStripMenuItem.Enabled = False
        Me.CopySelectedPathToolStripMenuItem.Image = My.Resources.Resources.CopyHS
        Me.CopySelectedPathToolStripMenuItem.Name = "CopySelectedPathToolStripMenuItem"
        Me.CopySelectedPathToolStripMenuItem.Size = New System.Drawing.Size(175, 22)
        Me.CopySelectedPathToolStripMenuItem.Text = "&Copy selected path"
        '
        'QueryToolStripMenuItem
        '
        Me.QueryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExecuteToolStripMenuItem, Me.ShowRootToolStripMenuItem})
        Me.QueryToolStripMenuItem.Name = "QueryToolStripMenuItem"
        Me.QueryToolStripMenuItem.Size = New System.Drawing.Size(51, 20)
        Me.QueryToolStripMenuItem.Text = "&Query"
        '
        'ExecuteToolStripMenuItem
        '
        Me.ExecuteToolStripMenuItem.Image = My.Resources.Resources.PlayHS
        Me.ExecuteToolStripMenuItem.Name = "ExecuteToolStripMenuItem"
        Me.ExecuteToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ExecuteToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ExecuteToolStripMenuItem.Text = "&Execute"
        '
        'ShowRootToolStripMenuItem
        '
        Me.ShowRootToolStripMenuItem.Image = My.Resources.Resources.XSDSchema_GoToGraphViewCmd2
        Me.ShowRootToolStripMenuItem.Name = "ShowRootToolStripMenuItem"
        Me.ShowRootToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F6
        Me.ShowRootToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ShowRootToolStripMenuItem.Text = "Show root"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ModeToolStripMenuItem, Me.ToolStripMenuItem1, Me.ToolbarToolStripMenuItem, Me.StatusbarToolStripMenuItem, Me.XPathQueryWindowToolStripMenuItem, Me.TextOutputWindowToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "&View"
        '
        'ModeToolStripMenuItem
        '
        Me.ModeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EditToolStripMenuItem, Me.DirectToolStripMenuItem})
        Me.ModeToolStripMenuItem.Name = "ModeToolStripMenuItem"
        Me.ModeToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ModeToolStripMenuItem.Text = "Mode"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.Image = My.Resources.Resources.edit16
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'DirectToolStripMenuItem
        '
        Me.DirectToolStripMenuItem.Image = My.Resources.Resources.command_link_16x16
        Me.DirectToolStripMenuItem.Name = "DirectToolStripMenuItem"
        Me.DirectToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.DirectToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.DirectToolStripMenuItem.Text = "Direct"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(180, 6)
        '
        'ToolbarToolStripMenuItem
        '
        Me.ToolbarToolStripMenuItem.Name = "ToolbarToolStripMenuItem"
        Me.ToolbarToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.ToolbarToolStripMenuItem.Text = "Toolbar"
        '
        'StatusbarToolStripMenuItem
        '
        Me.StatusbarToolStripMenuItem.Name = "StatusbarToolStripMenuItem"
        Me.StatusbarToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.StatusbarToolStripMenuItem.Text = "Statusbar"
        '
        'XPathQueryWindowToolStripMenuItem
        '
        Me.XPathQueryWindowToolStripMenuItem.Name = "XPathQueryWindowToolStripMenuItem"
        Me.XPathQueryWindowToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.XPathQueryWindowToolStripMenuItem.Text = "XPath query window"
        '
        'TextOutputWindowToolStripMenuItem
        '
        Me.TextOutputWindowToolStripMenuItem.Name = "TextOutputWindowToolStripMenuItem"
        Me.TextOutputWindowToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.TextOutputWindowToolStripMenuItem.Text = "&Text output window"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OptionsToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "&Tools"
        '
        'OptionsToolStripMenuItem
        '
        Me.OptionsToolStripMenuItem.Image = My.Resources.Resources.OptionsHS
        Me.OptionsToolStripMenuItem.Name = "OptionsToolStripMenuItem"
        Me.OptionsToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.OptionsToolStripMenuItem.Text = "&Options..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutXQTToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        '
        'AboutXQTToolStripMenuItem
        '
        Me.AboutXQTToolStripMenuItem.Name = "AboutXQTToolStripMenuItem"
        Me.AboutXQTToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AboutXQTToolStripMenuItem.Text = "&About XQT..."
        '
        'ToolStrip1
        '
        Me.ToolStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Hidden
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnConnectXmlSource, Me.btnWriteXmlToFile, Me.ToolStripSeparator2, Me.btnOpen, Me.btnSave, Me.ToolStripSeparator1, Me.btnExecute, Me.btnRoot, Me.ToolStripSeparator3, Me.btnOptions})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 24)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(991, 25)
        Me.ToolStrip1.TabIndex = 1
        Me.ToolStrip1.Text = "ToolStrip1"
        '
        'btnConnectXmlSource
        '
        Me.btnConnectXmlSource.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnConnectXmlSource.Image = My.Resources.Resources.XMLFileHS
        Me.btnConnectXmlSource.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnConnectXmlSource.Name = "btnConnectXmlSource"
        Me.btnConnectXmlSource.Size = New System.Drawing.Size(23, 22)
        Me.btnConnectXmlSource.Text = "Connect to XML source..."
        '
        'btnWriteXmlToFile
        '
        Me.btnWriteXmlToFile.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnWriteXmlToFile.Image = My.Resources.Resources.down16
        Me.btnWriteXmlToFile.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnWriteXmlToFile.Name = "btnWriteXmlToFile"
        Me.btnWriteXmlToFile.Size = New System.Drawing.Size(23, 22)
        Me.btnWriteXmlToFile.Text = "Write XML to file..."
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'btnOpen
        '
        Me.btnOpen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOpen.Image = My.Resources.Resources.openHS
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(23, 22)
        Me.btnOpen.Text = "Load query..."
        '
        'btnSave
        '
        Me.btnSave.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnSave.Image = My.Resources.Resources.saveHS
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(23, 22)
        Me.btnSave.Text = "Save query"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'btnExecute
        '
        Me.btnExecute.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnExecute.Image = My.Resources.Resources.PlayHS
        Me.btnExecute.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(23, 22)
        Me.btnExecute.Text = "Execute"
        '
        'btnRoot
        '
        Me.btnRoot.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnRoot.Image = My.Resources.Resources.XSDSchema_GoToGraphViewCmd2
        Me.btnRoot.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnRoot.Name = "btnRoot"
        Me.btnRoot.Size = New System.Drawing.Size(23, 22)
        Me.btnRoot.Text = "Show root"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'btnOptions
        '
        Me.btnOptions.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.btnOptions.Image = My.Resources.Resources.OptionsHS
        Me.btnOptions.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.btnOptions.Name = "btnOptions"
        Me.btnOptions.Size = New System.Drawing.Size(23, 22)
        Me.btnOptions.Text = "Options..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblResult, Me.lblXMLFile})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 619)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(991, 22)
        Me.StatusStrip1.TabIndex = 2
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'lblResult
        '
        Me.lblResult.AutoSize = False
        Me.lblResult.Name = "lblResult"
        Me.lblResult.Size = New System.Drawing.Size(200, 17)
        Me.lblResult.Text = "Elements in result: 0"
        Me.lblResult.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblXMLFile
        '
        Me.lblXMLFile.Name = "lblXMLFile"
        Me.lblXMLFile.Size = New System.Drawing.Size(113, 17)
        Me.lblXMLFile.Text = "XML Source: [None]"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 49)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(2, 2, 2, 0)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer1.Panel2.Padding = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.SplitContainer1.Size = New System.Drawing.Size(991, 570)
        Me.SplitContainer1.SplitterDistance = 181
        Me.SplitContainer1.TabIndex = 3
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.tabEdit)
        Me.TabControl1.Controls.Add(Me.tabDirect)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ImageList = Me.ImageList1
        Me.TabControl1.Location = New System.Drawing.Point(2, 2)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(987, 179)
        Me.TabControl1.TabIndex = 1
        '
        'tabEdit
        '
        Me.tabEdit.Controls.Add(Me.txtInput)
        Me.tabEdit.ImageIndex = 4
        Me.tabEdit.Location = New System.Drawing.Point(4, 23)
        Me.tabEdit.Name = "tabEdit"
        Me.tabEdit.Padding = New System.Windows.Forms.Padding(3)
        Me.tabEdit.Size = New System.Drawing.Size(979, 152)
        Me.tabEdit.TabIndex = 0
        Me.tabEdit.Text = "Edit"
        Me.tabEdit.UseVisualStyleBackColor = True
        '
        'txtInput
        '
        Me.txtInput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtInput.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInput.Location = New System.Drawing.Point(3, 3)
        Me.txtInput.Multiline = True
        Me.txtInput.Name = "txtInput"
        Me.txtInput.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtInput.Size = New System.Drawing.Size(973, 146)
        Me.txtInput.TabIndex = 0
        Me.txtInput.WordWrap = False
        '
        'tabDirect
        '
        Me.tabDirect.Controls.Add(Me.txtDirect)
        Me.tabDirect.ImageIndex = 5
        Me.tabDirect.Location = New System.Drawing.Point(4, 23)
        Me.tabDirect.Name = "tabDirect"
        Me.tabDirect.Padding = New System.Windows.Forms.Padding(3)
        Me.tabDirect.Size = New System.Drawing.Size(979, 152)
        Me.tabDirect.TabIndex = 1
        Me.tabDirect.Text = "Direct"
        Me.tabDirect.UseVisualStyleBackColor = True
        '
        'txtDirect
        '
        Me.txtDirect.BackColor = System.Drawing.Color.Black
        Me.txtDirect.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtDirect.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDirect.ForeColor = System.Drawing.Color.Lime
        Me.txtDirect.Location = New System.Drawing.Point(3, 3)
        Me.txtDirect.Multiline = True
        Me.txtDirect.Name = "txtDirect"
        Me.txtDirect.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtDirect.Size = New System.Drawing.Size(973, 146)
        Me.txtDirect.TabIndex = 1
        Me.txtDirect.WordWrap = False
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "Folder_16x16.png")
        Me.ImageList1.Images.SetKeyName(1, "document_16.png")
        Me.ImageList1.Images.SetKeyName(2, "PropertiesHS.png")
        Me.ImageList1.Images.SetKeyName(3, "Filter2HS.png")
        Me.ImageList1.Images.SetKeyName(4, "edit16.png")
        Me.ImageList1.Images.SetKeyName(5, "command_link_16x16.png")
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.Location = New System.Drawing.Point(2, 0)
        Me.SplitContainer2.Name = "SplitContainer2"
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.tvElements)
        Me.SplitContainer2.Panel1.Controls.Add(Me.StatusStrip2)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer2.Size = New System.Drawing.Size(987, 385)
        Me.SplitContainer2.SplitterDistance = 336
        Me.SplitContainer2.TabIndex = 0
        '
        'tvElements
        '
        Me.tvElements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvElements.ImageIndex = 0
        Me.tvElements.ImageList = Me.ImageList1
        Me.tvElements.Location = New System.Drawing.Point(0, 0)
        Me.tvElements.Name = "tvElements"
        Me.tvElements.SelectedImageIndex = 0
        Me.tvElements.Size = New System.Drawing.Size(336, 363)
        Me.tvElements.TabIndex = 0
        '
        'StatusStrip2
        '
        Me.StatusStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblCopy, Me.lblPath})
        Me.StatusStrip2.Location = New System.Drawing.Point(0, 363)
        Me.StatusStrip2.Name = "StatusStrip2"
        Me.StatusStrip2.Size = New System.Drawing.Size(336, 22)
        Me.StatusStrip2.SizingGrip = False
        Me.StatusStrip2.TabIndex = 1
        Me.StatusStrip2.Text = "StatusStrip2"
        '
        'lblCopy
        '
        Me.lblCopy.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblCopy.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.lblCopy.IsLink = True
        Me.lblCopy.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblCopy.LinkColor = System.Drawing.Color.Navy
        Me.lblCopy.Name = "lblCopy"
        Me.lblCopy.Size = New System.Drawing.Size(39, 19)
        Me.lblCopy.Text = "Copy"
        Me.lblCopy.Visible = False
        '
        'lblPath
        '
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(0, 17)
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.TabControl2)
        Me.SplitContainer3.Panel1.Controls.Add(Me.StatusStrip4)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.Controls.Add(Me.txtOutput)
        Me.SplitContainer3.Panel2.Controls.Add(Me.StatusStrip3)
        Me.SplitContainer3.Size = New System.Drawing.Size(647, 385)
        Me.SplitContainer3.SplitterDistance = 322
        Me.SplitContainer3.TabIndex = 0
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.tabAttributes)
        Me.TabControl2.Controls.Add(Me.tabQueryHistory)
        Me.TabControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl2.Location = New System.Drawing.Point(0, 0)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(322, 363)
        Me.TabControl2.TabIndex = 1
        '
        'tabAttributes
        '
        Me.tabAttributes.Controls.Add(Me.lvAttributes)
        Me.tabAttributes.Location = New System.Drawing.Point(4, 22)
        Me.tabAttributes.Name = "tabAttributes"
        Me.tabAttributes.Padding = New System.Windows.Forms.Padding(3)
        Me.tabAttributes.Size = New System.Drawing.Size(314, 337)
        Me.tabAttributes.TabIndex = 0
        Me.tabAttributes.Text = "Attributes"
        Me.tabAttributes.UseVisualStyleBackColor = True
        '
        'lvAttributes
        '
        Me.lvAttributes.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colAttName, Me.colAttValue})
        Me.lvAttributes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvAttributes.Location = New System.Drawing.Point(3, 3)
        Me.lvAttributes.Name = "lvAttributes"
        Me.lvAttributes.Size = New System.Drawing.Size(308, 331)
        Me.lvAttributes.SmallImageList = Me.ImageList1
        Me.lvAttributes.TabIndex = 0
        Me.lvAttributes.UseCompatibleStateImageBehavior = False
        Me.lvAttributes.View = System.Windows.Forms.View.Details
        '
        'colAttName
        '
        Me.colAttName.Text = "Attribute name"
        Me.colAttName.Width = 100
        '
        'colAttValue
        '
        Me.colAttValue.Text = "Value"
        Me.colAttValue.Width = 160
        '
        'tabQueryHistory
        '
        Me.tabQueryHistory.Controls.Add(Me.lvQueryHistory)
        Me.tabQueryHistory.Location = New System.Drawing.Point(4, 22)
        Me.tabQueryHistory.Name = "tabQueryHistory"
        Me.tabQueryHistory.Padding = New System.Windows.Forms.Padding(3)
        Me.tabQueryHistory.Size = New System.Drawing.Size(314, 337)
        Me.tabQueryHistory.TabIndex = 1
        Me.tabQueryHistory.Text = "Query history"
        Me.tabQueryHistory.UseVisualStyleBackColor = True
        '
        'lvQueryHistory
        '
        Me.lvQueryHistory.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvQueryHistory.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvQueryHistory.FullRowSelect = True
        Me.lvQueryHistory.HideSelection = False
        Me.lvQueryHistory.Location = New System.Drawing.Point(3, 3)
        Me.lvQueryHistory.Name = "lvQueryHistory"
        Me.lvQueryHistory.Size = New System.Drawing.Size(308, 331)
        Me.lvQueryHistory.SmallImageList = Me.ImageList1
        Me.lvQueryHistory.TabIndex = 1
        Me.lvQueryHistory.UseCompatibleStateImageBehavior = False
        Me.lvQueryHistory.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Query"
        Me.ColumnHeader1.Width = 190
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Result"
        Me.ColumnHeader2.Width = 80
        '
        'StatusStrip4
        '
        Me.StatusStrip4.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblAttStatus})
        Me.StatusStrip4.Location = New System.Drawing.Point(0, 363)
        Me.StatusStrip4.Name = "StatusStrip4"
        Me.StatusStrip4.Size = New System.Drawing.Size(322, 22)
        Me.StatusStrip4.SizingGrip = False
        Me.StatusStrip4.TabIndex = 2
        Me.StatusStrip4.Text = "StatusStrip4"
        '
        'lblAttStatus
        '
        Me.lblAttStatus.Name = "lblAttStatus"
        Me.lblAttStatus.Size = New System.Drawing.Size(175, 17)
        Me.lblAttStatus.Text = "Attributes (double click to view)"
        '
        'txtOutput
        '
        Me.txtOutput.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtOutput.Font = New System.Drawing.Font("Lucida Console", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOutput.Location = New System.Drawing.Point(0, 0)
        Me.txtOutput.Multiline = True
        Me.txtOutput.Name = "txtOutput"
        Me.txtOutput.ReadOnly = True
        Me.txtOutput.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtOutput.Size = New System.Drawing.Size(321, 361)
        Me.txtOutput.TabIndex = 1
        Me.txtOutput.WordWrap = False
        '
        'StatusStrip3
        '
        Me.StatusStrip3.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.lblSaveOutput, Me.lblOutput})
        Me.StatusStrip3.Location = New System.Drawing.Point(0, 361)
        Me.StatusStrip3.Name = "StatusStrip3"
        Me.StatusStrip3.Size = New System.Drawing.Size(321, 24)
        Me.StatusStrip3.SizingGrip = False
        Me.StatusStrip3.TabIndex = 2
        Me.StatusStrip3.Text = "StatusStrip3"
        '
        'lblSaveOutput
        '
        Me.lblSaveOutput.BorderSides = System.Windows.Forms.ToolStripStatusLabelBorderSides.All
        Me.lblSaveOutput.BorderStyle = System.Windows.Forms.Border3DStyle.Raised
        Me.lblSaveOutput.IsLink = True
        Me.lblSaveOutput.LinkBehavior = System.Windows.Forms.LinkBehavior.HoverUnderline
        Me.lblSaveOutput.LinkColor = System.Drawing.Color.Navy
        Me.lblSaveOutput.Name = "lblSaveOutput"
        Me.lblSaveOutput.Size = New System.Drawing.Size(35, 19)
        Me.lblSaveOutput.Text = "Save"
        '
        'lblOutput
        '
        Me.lblOutput.Name = "lblOutput"
        Me.lblOutput.Size = New System.Drawing.Size(90, 19)
        Me.lblOutput.Text = "Output window"
        '
        'MainWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(991, 641)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "MainWindow"
        Me.Text = "XQT"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.tabEdit.ResumeLayout(False)
        Me.tabEdit.PerformLayout()
        Me.tabDirect.ResumeLayout(False)
        Me.tabDirect.PerformLayout()
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        Me.SplitContainer2.ResumeLayout(False)
        Me.StatusStrip2.ResumeLayout(False)
        Me.StatusStrip2.PerformLayout()
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        Me.SplitContainer3.ResumeLayout(False)
        Me.TabControl2.ResumeLayout(False)
        Me.tabAttributes.ResumeLayout(False)
        Me.tabQueryHistory.ResumeLayout(False)
        Me.StatusStrip4.ResumeLayout(False)
        Me.StatusStrip4.PerformLayout()
        Me.StatusStrip3.ResumeLayout(False)
        Me.StatusStrip3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents txtInput As System.Windows.Forms.TextBox
    Friend WithEvents tvElements As System.Windows.Forms.TreeView
    Friend WithEvents lvAttributes As System.Windows.Forms.ListView
    Friend WithEvents colAttName As System.Windows.Forms.ColumnHeader
    Friend WithEvents colAttValue As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtOutput As System.Windows.Forms.TextBox
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConnectToXMLSourceToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CloseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents lblResult As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblXMLFile As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents QueryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExecuteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnExecute As System.Windows.Forms.ToolStripButton
    Friend WithEvents ShowRootToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolbarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusbarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TextOutputWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents XPathQueryWindowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnConnectXmlSource As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents tabEdit As System.Windows.Forms.TabPage
    Friend WithEvents tabDirect As System.Windows.Forms.TabPage
    Friend WithEvents txtDirect As System.Windows.Forms.TextBox
    Friend WithEvents ModeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DirectToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutXQTToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnRoot As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents LoadQueryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveQueryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveQueryAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NewQueryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents tabAttributes As System.Windows.Forms.TabPage
    Friend WithEvents tabQueryHistory As System.Windows.Forms.TabPage
    Friend WithEvents lvQueryHistory As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents WriteXMLToFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnWriteXmlToFile As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip2 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblCopy As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblPath As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents EditToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopySelectedPathToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusStrip3 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblOutput As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblSaveOutput As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusStrip4 As System.Windows.Forms.StatusStrip
    Friend WithEvents lblAttStatus As System.Windows.Forms.ToolStripStatusLabel

End Class
