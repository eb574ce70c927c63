' The main form of the application. When it loads, it puts a product name and version in the title
' bar. The Erase menu command asks for confirmation, then opens a PocketOutlook session and
' deletes every item in each collection whose check box is ticked. The other menu commands open
' modal dialogs: the about dialog, or a new feedback dialog opened in one of four modes.
Imports System.Windows.Forms
Imports System
Imports Microsoft.WindowsMobile.PocketOutlook

Public Class fMain

    Private Sub fMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = ProdName & " " & ProdVer
    End Sub

    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        fAbout.ShowDialog()
    End Sub

    Private Sub mnuErase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuErase.Click
        ' Nothing is deleted unless the user answers Yes.
        If MsgBox("Are you sure?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = vbYes Then
            Try
                ' Clears run in order: appointments, contacts, tasks. If one throws, the later
                ' ones are skipped, and items already cleared are not restored here.
                Dim ol As New OutlookSession()

                If chkAppointments.Checked Then ol.Appointments.Items.Clear()
                If chkContacts.Checked Then ol.Contacts.Items.Clear()
                If chkTasks.Checked Then ol.Tasks.Items.Clear()

                MsgBox("All done.")
            Catch ex As Exception
                ' Any failure from the session or a clear ends up here, and the exception text is
                ' shown to the user.
                MsgBox("There was an error, plase e-mail me" & vbCrLf & ex.Message, MsgBoxStyle.Critical)
            End Try
        End If
    End Sub

    Private Sub mnuFeedback_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFeedback.Click
        Dim f As New fFeedback()
        ' Each of the four feedback handlers creates a fresh dialog and differs only in the mode
        ' value it passes.
        f.ShowDialog(fFeedback.enmFeedbackMode.LeaveFeedback)
    End Sub

    Private Sub mnuNewFeature_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewFeature.Click
        Dim f As New fFeedback()
        f.ShowDialog(fFeedback.enmFeedbackMode.SuggestFeature)
    End Sub

    Private Sub mnuNewSoftware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNewSoftware.Click
        Dim f As New fFeedback()
        f.ShowDialog(fFeedback.enmFeedbackMode.SuggestSoftware)
    End Sub

    Private Sub mnuReportBug_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuReportBug.Click
        Dim f As New fFeedback()
        f.ShowDialog(fFeedback.enmFeedbackMode.ReportBug)
    End Sub
End Class
