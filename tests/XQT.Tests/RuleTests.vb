''' <summary>
''' Checks two rules outside the main window: how file sizes are shown in kilobytes, and how a file
''' list finds a path.
''' </summary>
Public Class RuleTests
    Inherits UITest

    <Fact>
    Public Sub SizeIsShownInKbOfThousandBytesAndZeroForTenBytesOrFewer()
        Dim Small As New XmlFile(New IO.FileInfo(NewFile("small.xml", "<a></a>  ")))
        Dim Large As New XmlFile(New IO.FileInfo(NewFile("large.xml", New String("x"c, 2048))))
        ' The 9-byte file shows 0 and the 2048-byte file shows 2.048, so a kilobyte counts as 1000
        ' bytes here.
        Assert.Equal({0.ToString("n2") & " Kb", (2.048).ToString("n2") & " Kb"}, {Small.SizeKb, Large.SizeKb})
    End Sub

    <Fact>
    Public Sub FindFileSelectsTheRowOfAPathIgnoringCase()
        Dim Paths As String() = {NewFile("a.xml", "<a/>"), NewFile("b.xml", "<b/>")}
        Using List As New XmlFileList
            For Each Path As String In Paths
                List.Add(New XmlFile(New IO.FileInfo(Path)))
            Next
            ' An upper-cased path still selects the row, and the selection reports the path as it
            ' was stored.
            List.FindFile(Paths(1).ToUpper)
            Assert.Equal(Paths(1), List.SelectedFileFullPath)
        End Using
    End Sub

End Class
