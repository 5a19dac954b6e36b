''' <summary>
''' Lists XmlFile entries as rows of G, adding one row per Add. It re-raises G's click, double-click
''' and selection-change events with the list itself as sender. Each row's Tag keeps its XmlFile,
''' and SelectedFileFullPath and FindFile read it back to map a row to a file path.
''' </summary>
Public Class XmlFileList

    Public Event SelectedIndexChanged(ByVal Sender As Object)
    Public Shadows Event Click(ByVal Sender As Object)
    Public Shadows Event DoubleClick(ByVal Sender As Object)

    ''' <summary>
    ''' Cells 0 to 3 receive the name, folder, size and date text. The Tag must hold the XmlFile
    ''' because other members cast it back.
    ''' </summary>
    Public Sub Add(ByVal F As XmlFile)
        Dim RowIndex As Integer
        RowIndex = G.Rows.Add()
        G.Rows(RowIndex).Tag = F
        G.Rows(RowIndex).Cells(0).Value = F.Name
        G.Rows(RowIndex).Cells(1).Value = F.Folder
        G.Rows(RowIndex).Cells(2).Value = F.SizeKb
        G.Rows(RowIndex).Cells(3).Value = F.LastChanged
    End Sub

    Public Sub Clear()
        G.Rows.Clear()
    End Sub

    Public ReadOnly Property Count() As Integer
        Get
            Return G.RowCount
        End Get
    End Property

    Public ReadOnly Property SelectedFileFullPath() As String
        Get
            Dim RowIndex As Integer
            ' Uses the row of the first selected cell. Returns an empty string when nothing is
            ' selected or the lookup throws.
            Try
                If G.SelectedCells.Count > 0 Then
                    RowIndex = G.SelectedCells(0).RowIndex
                    SelectedFileFullPath = DirectCast(G.Rows(RowIndex).Tag, XmlFile).Fi.FullName
                Else
                    SelectedFileFullPath = ""
                End If
            Catch ex As Exception
                SelectedFileFullPath = ""
            End Try
        End Get
    End Property

    Private Sub G_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles G.Click
        RaiseEvent Click(Me)
    End Sub

    Private Sub G_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles G.DoubleClick
        RaiseEvent DoubleClick(Me)
    End Sub

    Private Sub G_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles G.SelectionChanged
        RaiseEvent SelectedIndexChanged(Me)
    End Sub

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub FindFile(ByVal FullName As String)
        ' Vyhľadá a vyberie riadok s prislúchajúcim súborom
        Dim F As XmlFile, I As Integer
        If G.RowCount > 0 Then
            For I = 0 To G.RowCount - 1
                F = DirectCast(G.Rows(I).Tag, XmlFile)
                ' The comparison ignores case. Exit For means only the first matching row is
                ' selected, and if no row matches, the selection stays as it was.
                If String.Compare(FullName, F.Fi.FullName, True) = 0 Then
                    G.Rows(I).Selected = True
                    Exit For
                End If
            Next
        End If
    End Sub

End Class
