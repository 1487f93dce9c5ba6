' Error dialog whose caller sets the message, stack trace and quote text, which can be copied to
' the clipboard as one labelled block. Both buttons simply close the form.
Imports System.Windows.Forms

Public Class quoteError

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Property QuoteText As String
    Public Property StackTrace As String
    Public Property ErrorMessage As String

    Private Sub btnNo_Click(sender As Object, e As EventArgs) Handles btnNo.Click
        Me.Close()
    End Sub

    Private Sub quoteError_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        Me.Close()
    End Sub

    Private Sub btnCopyText_Click(sender As Object, e As EventArgs)

        ' Nothing properties join as empty text with &, so the labels always appear.
        Dim copyText As String = "Error Message: " & vbNewLine & ErrorMessage & vbNewLine & "Stack Trace: " & vbNewLine & vbNewLine & StackTrace & vbNewLine & vbNewLine & "Quote: " & vbNewLine & vbNewLine & QuoteText

        ' Clearing first drops every clipboard format, not only text, before the report is placed.
        Clipboard.Clear()
        Clipboard.SetText(copyText)

    End Sub
End Class
