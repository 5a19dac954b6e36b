Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real forms as a user would: each test starts from empty per-user state, answers the
''' modal dialogs that a step opens from a timer that ticks inside their message loop, and raises
''' key and mouse events on the controls that listen for them.
''' </summary>
Public MustInherit Class UITest
    Implements IDisposable

    Protected ReadOnly Folder As String = IO.Path.Combine(IO.Path.GetTempPath, Guid.NewGuid.ToString)

    Protected Sub New()
        For Each Name As String In Application.UserAppDataRegistry.GetValueNames
            Application.UserAppDataRegistry.DeleteValue(Name)
        Next
        IO.File.Delete(IO.Path.Combine(Application.UserAppDataPath, "RecentFiles.txt"))
        IO.Directory.CreateDirectory(Folder)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        For Each F As Form In Application.OpenForms.Cast(Of Form).ToList
            F.Dispose()
        Next
        IO.Directory.Delete(Folder, True)
    End Sub

    ''' <summary>Creates and shows the main window as the program does.</summary>
    Protected Function Start() As MainWindow
        Dim W As New MainWindow
        W.Show()
        Application.DoEvents()
        Return W
    End Function

    ''' <summary>A started window with the built-in example loaded from the Direct tab.</summary>
    Protected Function Example() As MainWindow
        Dim W As MainWindow = Start()
        Direct(W, "connectexample RecordCollection")
        Return W
    End Function

    Protected Function NewFile(ByVal Name As String, ByVal Content As String) As String
        Dim Path As String = IO.Path.Combine(Folder, Name)
        IO.File.WriteAllText(Path, Content)
        Return Path
    End Function

    ''' <summary>Types a line on the Direct tab and presses Enter.</summary>
    Protected Shared Sub Direct(ByVal W As MainWindow, ByVal Line As String)
        W.TabControl1.SelectedTab = W.tabDirect
        W.txtDirect.Text = Line
        W.txtDirect.SelectionStart = Line.Length
        Raise(W.txtDirect, "KeyDown", New KeyEventArgs(Keys.Enter))
    End Sub

    Protected Shared Sub Raise(ByVal C As Control, ByVal EventName As String, ByVal E As EventArgs)
        GetType(Control).GetMethod("On" & EventName, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(C, {E})
    End Sub

    ''' <summary>A double-click on the middle of a list row.</summary>
    Protected Shared Sub DoubleClick(ByVal Item As ListViewItem)
        Dim R As Drawing.Rectangle = Item.Bounds
        Raise(Item.ListView, "MouseDoubleClick", New MouseEventArgs(MouseButtons.Left, 2, R.X + 5, R.Y + R.Height \ 2, 0))
    End Sub

    ''' <summary>
    ''' Runs Action and answers each modal form that opens meanwhile with the next of Steps. A step is
    ''' posted to the form's queue, so a dialog it opens in turn is answered by the next step. A form
    ''' beyond the steps is closed, and fails the count.
    ''' </summary>
    Protected Shared Sub Answer(ByVal Action As Action, ByVal ParamArray Steps() As Action(Of Form))
        Dim Done As New List(Of Form)
        Dim T As New Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               Dim Top As Form = Application.OpenForms.Cast(Of Form).LastOrDefault
                               If Top IsNot Nothing AndAlso Top.Modal AndAlso Top.Visible AndAlso Not Done.Contains(Top) Then
                                   Dim Stp As Action(Of Form) = If(Done.Count < Steps.Length, Steps(Done.Count), Sub(F) F.Close())
                                   Done.Add(Top)
                                   Top.BeginInvoke(Sub() Stp(Top))
                               End If
                           End Sub
        T.Start()
        Try
            Action()
        Finally
            T.Dispose()
        End Try
        Assert.Equal(Steps.Length, Done.Count)
    End Sub

    ''' <summary>Notes the text of a message box and closes it.</summary>
    Protected Shared Function Note(ByVal Said As List(Of String)) As Action(Of Form)
        Return Sub(F)
                   Said.Add(CStr(F.GetType.GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(F)))
                   F.Close()
               End Sub
    End Function

    ''' <summary>Clicks the button of a message box or dialog that shows this text.</summary>
    Protected Shared Function Press(ByVal Text As String) As Action(Of Form)
        Return Sub(F) F.Controls.OfType(Of Button).First(Function(B) B.Text.Replace("&", "") = Text).PerformClick()
    End Function

    ''' <summary>Types a file name into a file dialog and accepts it.</summary>
    Protected Shared Function Pick(ByVal Path As String) As Action(Of Form)
        Return Sub(F)
                   F.Controls.OfType(Of ComboBox).First(Function(C) C.GetType Is GetType(ComboBox) AndAlso C.DropDownStyle = ComboBoxStyle.DropDown).Text = Path
                   CType(F.AcceptButton, Button).PerformClick()
               End Sub
    End Function

End Class
