' Wraps a FileInfo and turns it into display text: the file's name, its folder, its size and its
' last write date. The folder and existence lookups are guarded against exceptions.
Imports System.IO
Public Class XmlFile

    Private mFi As FileInfo

    Public Sub New(ByVal Fi As FileInfo)
        mFi = Fi
    End Sub

    Public ReadOnly Property Fi() As FileInfo
        Get
            Fi = mFi
        End Get
    End Property

    Public ReadOnly Property Name() As String
        Get
            Name = mFi.Name
        End Get
    End Property

    Public ReadOnly Property Folder() As String
        Get
            ' If DirectoryName throws, the full path is used as the folder instead.
            Try
                Folder = Me.Fi.DirectoryName
            Catch ex As Exception
                Folder = Me.Fi.FullName
            End Try
        End Get
    End Property

    Public ReadOnly Property SizeKb() As String
        Get
            Dim L As Long
            L = Fi.Length
            ' Sizes count 1000 bytes per Kb, so 2500 bytes gives 2.50 Kb in the current culture's
            ' number format, while 10 bytes or fewer show as 0.00 Kb.
            If L > 10 Then
                Return (L / 1000).ToString("n2") + " Kb"
            Else
                Return 0.ToString("n2") + " Kb"
            End If

        End Get
    End Property

    Public ReadOnly Property LastChanged() As String
        Get
            Return Fi.LastWriteTime.ToShortDateString
        End Get
    End Property

    Public ReadOnly Property Exists() As Boolean
        Get
            ' Any exception during the check counts as a missing file.
            Try
                Exists = Fi.Exists
            Catch ex As Exception
                Exists = False
            End Try
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return Me.Fi.FullName
    End Function

End Class
