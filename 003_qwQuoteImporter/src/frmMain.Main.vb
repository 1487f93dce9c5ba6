' Starts the program on the default frmMain instance and keeps one shared Loading window:
' LoadingWindow makes and shows a new one only when none exists or the old one was disposed, and
' CloseLoadingWindow closes it and clears the reference so the next call builds another.
Partial Class frmMain
    Inherits Krypton.Toolkit.KryptonForm

    'Required by the Windows Form Designer

    Public Shared errorMessage As String = String.Empty
    Private Shared _loadingWindow As Loading = Nothing

    <System.STAThread()>
    Public Shared Sub Main()
        Application.Run(My.Forms.frmMain)
    End Sub

    ''' <summary>
    ''' Shows the Loading form, with the text when there is one.
    ''' </summary>
    Public Shared Sub LoadingWindow(ByVal text As String)
        If _loadingWindow Is Nothing OrElse _loadingWindow.IsDisposed Then
            _loadingWindow = New Loading()
            _loadingWindow.Show()
        End If
        If Not String.IsNullOrEmpty(text) Then
            _loadingWindow.SetLoadingText(text)
        End If
        ' Repaints at once so the text appears before control returns to the message loop.
        _loadingWindow.Refresh()
    End Sub

    Public Shared Sub CloseLoadingWindow()
        If _loadingWindow IsNot Nothing Then
            _loadingWindow.Close()
            _loadingWindow = Nothing
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class
