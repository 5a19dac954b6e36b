' Lets the user choose an XML file path by typing, browsing, picking from a recent-files list or
' picking from a scan of the local drive. Load restores the recent list from RecentFiles.txt in
' the user's application data folder and records the system folders that the scan skips. The local
' scan runs once, on the first switch to its tab. List selections copy a path into the textbox
' only after Shown has run. OK checks that the file exists, rewrites the recent list with that
' file first, and closes; Filename returns the trimmed text.
Imports System.IO

Public Class ConnectToXmlDialog
    ''' <summary>
    ''' Holds only the listed paths that still existed at load; it is used for duplicate checks and
    ''' for rewriting RecentFiles.txt on OK.
    ''' </summary>
    Private mRecentFileList As List(Of XmlFile) = New List(Of XmlFile)
    ''' <summary>
    ''' Keeps the slow disk scan to once per dialog instance.
    ''' </summary>
    Private mLocalFilesLoaded As Boolean = False
    ''' <summary>
    ''' Stays False until Shown, so selection events raised while the lists are filled during load
    ''' cannot overwrite the textbox.
    ''' </summary>
    Private mIsInitialized As Boolean = False
    Private mOperatingSystemPath As String
    Private mTempIPath As String
    Private mProgsPath As String

    ''' <summary>
    ''' A non-empty current filename stops Shown from replacing the textbox with the recent list's
    ''' selection.
    ''' </summary>
    Public Overloads Function ShowDialog(ByVal Owner As IWin32Window, ByVal CurrentFilename As String) As DialogResult
        Me.txtFilename.Text = CurrentFilename
        Return MyBase.ShowDialog(Owner)
    End Function


    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Using ofd As OpenFileDialog = New OpenFileDialog
            ofd.Filter = "XML files (*.xml)|*.xml|All files (*.*)|*.*"
            ofd.Title = "Connect to XML source"
            If ofd.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.txtFilename.Text = ofd.FileName
            End If
        End Using
    End Sub

    Public ReadOnly Property Filename() As String
        Get
            Return Me.txtFilename.Text.Trim
        End Get
    End Property

    Private Sub ConnectToXmlDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.RestoreRecentFiles()

        ' These paths are compared with every scanned directory in PopulateLocalFromDir, which
        ' runs only later, on a tab change.
        Me.mOperatingSystemPath = Environment.GetFolderPath(Environment.SpecialFolder.System)
        Me.mTempIPath = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache)
        Me.mProgsPath = Environment.GetFolderPath(Environment.SpecialFolder.Programs)
        ' This strips the 9-character suffix, so "C:\Windows\System32" becomes "C:\Windows".
        If Me.mOperatingSystemPath.ToLower.EndsWith("\system32") Then
            Me.mOperatingSystemPath = Me.mOperatingSystemPath.Substring(0, Me.mOperatingSystemPath.Length - 9)
        End If

        If Me.txtFilename.Text <> "" Then
            Me.lstRecent.FindFile(Me.txtFilename.Text)
        End If

    End Sub

    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles TabControl1.SelectedIndexChanged
        If Me.TabControl1.SelectedTab Is Me.TabPage2 And Me.mLocalFilesLoaded = False Then
            Me.mLocalFilesLoaded = True

            ' Repaints the form before the blocking scan starts.
            Me.Refresh()
            Me.LoadLocalFiles()
            ' Called directly so the textbox picks up the local list's current selection, still
            ' subject to mIsInitialized.
            Me.lstLocal_SelectedIndexChanged(Me.lstLocal)
        End If
    End Sub

    Private Sub RestoreRecentFiles()
        ' The file holds one full path per line in UTF-8, as written by btnOK_Click.
        Dim Fi As FileInfo = New FileInfo(IO.Path.Combine(Application.UserAppDataPath, "RecentFiles.txt"))
        Dim Files As String = ""

        If Fi.Exists Then
            Using Sr As StreamReader = New StreamReader(Fi.FullName, System.Text.Encoding.UTF8)
                Files = Sr.ReadToEnd
                Sr.Close()
            End Using
        End If

        If Files <> "" Then
            ' Splitting on \n leaves a \r on lines written with CRLF; the Trim below removes it.
            Dim aFiles As String() = System.Text.RegularExpressions.Regex.Split(Files, "\n")
            For Each F As String In aFiles
                F = F.Trim

                If F <> "" Then
                    ' A line that FileInfo rejects is skipped, and files that no longer exist are
                    ' dropped silently.
                    Try
                        Fi = New FileInfo(F)
                        If Fi.Exists Then
                            mRecentFileList.Add(New XmlFile(Fi))
                        End If
                    Catch ex As Exception
                        'Swallow
                    End Try
                End If
            Next

            For Each Xf As XmlFile In mRecentFileList
                Me.lstRecent.Add(Xf)
            Next
        End If
    End Sub

    Private Sub LoadLocalFiles()
        Me.Cursor = Cursors.WaitCursor
        Try
            Me.lstLocal.Clear()

            ' The scan starts at the root of the drive holding the application, for example C:\
            ' for an application in C:\Apps\Tool.
            Dim Di As DirectoryInfo = New DirectoryInfo(System.AppDomain.CurrentDomain.BaseDirectory)
            Me.PopulateLocalFromDir(Di.Root, 0)

        Catch ex As Exception

        End Try
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The root is depth 0 and files are read at depths 0 to 4, so directories at depth 5 add
    ''' nothing. Hidden directories are skipped only at depth 2 and deeper.
    ''' </summary>
    Private Sub PopulateLocalFromDir(ByVal Dir As DirectoryInfo, ByVal Deph As Integer)
        Try
            If Dir.Name.IndexOf("$"c) > -1 OrElse _
                Dir.Name.StartsWith("{") OrElse _
                String.Compare(Dir.FullName, Me.mOperatingSystemPath, True) = 0 OrElse _
                String.Compare(Dir.FullName, Me.mTempIPath, True) = 0 OrElse _
                String.Compare(Dir.Name, "Temp", True) = 0 OrElse _
                String.Compare(Dir.Name, "System32", True) = 0 OrElse _
                String.Compare(Dir.FullName, Me.mProgsPath, True) = 0 OrElse _
                ((Dir.Attributes And FileAttributes.Hidden) <> 0 And Deph > 1) Then
                'Do nothing
            Else
                ' The limit is checked on entry to each directory, so one directory's files can
                ' push the count past 500 before the next check.
                If Me.lstLocal.Count > 500 Then
                    Exit Sub
                End If
                ' Pumps messages to keep the UI responsive during the recursive scan.
                If Me.lstLocal.Count Mod 10 = 0 Then
                    Application.DoEvents()
                End If


                If Deph < 5 Then

                    For Each Fi As FileInfo In Dir.GetFiles
                        If Fi.Extension.ToLower = ".xml" Then
                            Me.lstLocal.Add(New XmlFile(Fi))
                        End If
                    Next

                    For Each subDir As DirectoryInfo In Dir.GetDirectories
                        Me.PopulateLocalFromDir(subDir, Deph + 1)
                    Next

                End If
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' A double-click on either list acts like pressing OK.
    ''' </summary>
    Private Sub lstLocal_DoubleClick(ByVal Sender As Object) Handles lstRecent.DoubleClick, lstLocal.DoubleClick
        Me.btnOK_Click(Sender, New System.EventArgs)
    End Sub

    ''' <summary>
    ''' Both lists share this handler, so Sender must be an XmlFileList.
    ''' </summary>
    Private Sub lstLocal_SelectedIndexChanged(ByVal Sender As Object) Handles lstRecent.Click, lstRecent.SelectedIndexChanged, lstLocal.SelectedIndexChanged
        If Me.mIsInitialized AndAlso CType(Sender, XmlFileList).SelectedFileFullPath <> "" Then
            Me.txtFilename.Text = CType(Sender, XmlFileList).SelectedFileFullPath
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.txtFilename.Text.Trim <> "" Then
            Try
                Dim Fi As FileInfo = New FileInfo(Me.txtFilename.Text.Trim)
                If Fi.Exists Then

                    ' Overwrites the file. The chosen file goes first unless it is already listed,
                    ' then at most 20 existing entries follow in their loaded order, so the file
                    ' holds at most 21 lines.
                    Using Sw As StreamWriter = New StreamWriter(IO.Path.Combine(Application.UserAppDataPath, "RecentFiles.txt"), False, System.Text.Encoding.UTF8)
                        If Me.FileExistsInRecentFileList(Fi.FullName) = False Then
                            Sw.WriteLine(Fi.FullName)
                        End If
                        Dim Count As Integer = 0
                        For Each tFi As XmlFile In Me.mRecentFileList
                            Count += 1
                            If Count > 20 Then
                                Exit For
                            Else
                                Sw.WriteLine(tFi.Fi.FullName)
                            End If
                        Next
                        Sw.Flush()
                        Sw.Close()
                    End Using

                    ' Setting DialogResult closes the modal dialog, so the caller can read
                    ' Filename.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Exit Sub

                Else
                    MessageBox.Show("The selected file could not be found.", "Connection failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Catch ex As Exception
                MessageBox.Show("The selected file could not be opened.", "Connection failed", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Compares full paths case-insensitively, so C:\A.xml and c:\a.XML match.
    ''' </summary>
    Private Function FileExistsInRecentFileList(ByVal Filename As String) As Boolean
        If Me.mRecentFileList.Count > 0 Then

            For Each tFi As XmlFile In Me.mRecentFileList
                If String.Compare(tFi.Fi.FullName, Filename, True) = 0 Then
                    Return True
                End If
            Next
            Return False
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Shown follows Load, so a recent-list selection made during load fills the textbox only when
    ''' no filename was passed in.
    ''' </summary>
    Private Sub ConnectToXmlDialog_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        Dim SelectedFilename As String = Me.lstRecent.SelectedFileFullPath
        If Me.txtFilename.Text = "" And SelectedFilename <> "" Then
            Me.txtFilename.Text = SelectedFilename
        End If
        mIsInitialized = True
    End Sub
End Class
