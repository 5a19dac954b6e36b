Public Class JobTests
    Inherits UITest

    <Fact>
    Public Sub StartShowsThePlaceholderRoot()
        Dim W As MainWindow = Start()
        Assert.Equal("EmptyDocument", W.tvElements.Nodes(0).Text)
        Assert.Equal("Elements in result: 1", W.lblResult.Text)
    End Sub

    <Fact>
    Public Sub FileCloseClosesTheWindow()
        Dim W As MainWindow = Start()
        W.CloseToolStripMenuItem.PerformClick()
        Assert.True(W.IsDisposed)
    End Sub

    <Fact>
    Public Sub AboutNamesTheProgramAndVersion()
        Dim W As MainWindow = Start()
        Dim Said As String = ""
        Answer(Sub() W.AboutXQTToolStripMenuItem.PerformClick(), Sub(F)
                                                                     Said = Message(F)
                                                                     F.Close()
                                                                 End Sub)
        Dim Version As String = GetType(MainWindow).Assembly.GetCustomAttributes(GetType(Reflection.AssemblyInformationalVersionAttribute), False).Cast(Of Reflection.AssemblyInformationalVersionAttribute).Single.InformationalVersion
        Assert.StartsWith("XQT version " & Version & " ", Said)
    End Sub

End Class
