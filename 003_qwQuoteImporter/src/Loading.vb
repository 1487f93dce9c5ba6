Public Class Loading

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub KryptonPanel_Paint(sender As Object, e As PaintEventArgs) Handles KryptonPanel.Paint

    End Sub

    Public Delegate Sub SetLoadingTextCallback(ByVal [text] As String)

    ''' <summary>
    ''' Callable from a worker thread; lblStatus is only ever changed on its creating thread.
    ''' </summary>
    Public Sub SetLoadingText(ByVal [text] As String)

        ' InvokeRequired required compares the thread ID of the
        ' calling thread to the thread ID of the creating thread.
        ' If these threads are different, it returns true.
        If Me.lblStatus.InvokeRequired Then
            Dim d As New SetLoadingTextCallback(AddressOf SetLoadingText)
            ' Blocks the caller until the UI thread has applied the text.
            Me.Invoke(d, New Object() {[text]})
        Else
            Me.lblStatus.Text = [text]
        End If

    End Sub
End Class
