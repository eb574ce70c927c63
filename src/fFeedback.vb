''' <summary>
''' Feedback dialog that collects a user's message and sends it through a feedback service object. A
''' caller opens it with the ShowDialog overload, which records the chosen mode in _mode and sets
''' the header text to match. When Send is clicked, the mode decides whether the message is flagged
''' as a bug report and is written in front of the body text. The dialog closes only on a "+OK"
''' reply or on Cancel.
''' </summary>
Public Class fFeedback

    Enum enmFeedbackMode
        ReportBug
        SuggestFeature
        SuggestSoftware
        LeaveFeedback
    End Enum

    ''' <summary>
    ''' Set only by the ShowDialog overload; until then it holds ReportBug, the enum's zero value.
    ''' </summary>
    Private _mode As enmFeedbackMode
    ReadOnly Property Mode() As enmFeedbackMode
        Get
            Return _mode
        End Get
    End Property

    Private Sub mnuCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCancel.Click
        ' CANCEL
        Me.Close()
    End Sub

    Overloads Sub ShowDialog(ByVal DialogMode As enmFeedbackMode)
        _mode = DialogMode

        Dim txt As String
        Select Case Mode
            Case enmFeedbackMode.LeaveFeedback
                txt = "You are leaving a feedback:"
            Case enmFeedbackMode.ReportBug
                txt = "You are REPORTING A BUG:"
            Case enmFeedbackMode.SuggestFeature
                txt = "You are suggesting a new feature:"
            Case enmFeedbackMode.SuggestSoftware
                txt = "You are suggesting a *new software*:"
            Case Else
                txt = "Don't know what you are doing! bug!"
        End Select
        Me.lblHeader.Text = txt

        ' The modal base dialog is shown only after the mode and header are set.
        MyBase.ShowDialog()
    End Sub

    Private Sub mnuSend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSend.Click
        Dim WS As New telbetroFeedback.feedback

        Try
            ' DoEvents lets the indicator paint before the blocking send call.
            Sending.Visible = True
            Sending.Refresh()
            Application.DoEvents()
            ' The bug flag is true only for ReportBug, and the body becomes, e.g.,
            ' "SuggestFeature", a newline, then the typed text.
            Dim result As String = WS.SendMessage(txtName.Text, txtEMail.Text, ProdName, ProdVer, chkReply.Checked, Mode = enmFeedbackMode.ReportBug, Mode.ToString() & vbNewLine & txtBody.Text)

            ' Any reply other than exactly "+OK" keeps the form open so the user can retry.
            If result = "+OK" Then
                MsgBox("Thankyou very much!")
                Me.Close()
            Else
                MsgBox("Sorry, there was a server side error, please try again later.")
            End If

        Catch ex As Exception
            MsgBox("Sorry, there was an error:" & vbNewLine & ex.Message)
        Finally
            ' Runs after success, a server-side failure or an exception.
            Sending.Visible = False
        End Try
    End Sub

End Class
