' Event handlers for the TalleraCETPx1 control's file pull and push transfers, reporting them in
' List1 and two progress bars. PullInfo or PushInfo resets ProgressBar and sizes it to the number
' of files. Each PostFilePull or PostFilePush then logs one result and moves ProgressBar to the
' finished file's id plus one. The FilePullProgress and FilePushProgress events drive
' FileProgressBar within a single file. Repeated DoEvents calls let the form repaint and handle
' input while these events arrive.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "
#End Region

    Private Sub TalleraCETPx1_PostFilePull(ByVal eventSender As Object, ByVal eventArgs As AxSymeNo._DTalleraCETPxEvents_PostFilePullEvent) Handles TalleraCETPx1.PostFilePull
        System.Windows.Forms.Application.DoEvents()
        ' Status 1, 2 and 3 are logged with image index 1. Any other status counts as a failure
        ' and uses image index 5.
        If eventArgs.status = 1 Then
            List1.Items.Add("File Sync From Device Completed Successfully. " & DateString & " " & TimeString, 1).EnsureVisible()
        ElseIf eventArgs.status = 2 Then
            System.Windows.Forms.Application.DoEvents()
            List1.Items.Add("File exists and was not overwritten. " & DateString & " " & TimeString, 1).EnsureVisible()
        ElseIf eventArgs.status = 3 Then
            System.Windows.Forms.Application.DoEvents()
            List1.Items.Add("Source File is not newer than destination file. " & DateString & " " & TimeString, 1).EnsureVisible()
        Else
            System.Windows.Forms.Application.DoEvents()
            List1.Items.Add("File Sync From Device Failed. " & DateString & " " & TimeString, 5).EnsureVisible()
        End If
        System.Windows.Forms.Application.DoEvents()
        ' A blank item follows every result so that separate file results stand apart in the list.
        List1.Items.Add("").EnsureVisible()
        System.Windows.Forms.Application.DoEvents()
        ' This treats id as zero-based. For example, with count 4, id 3 gives Value 4, which fills
        ' the bar. id plus one must stay within the Maximum set by PullInfo, or the ProgressBar
        ' setter throws.
        ProgressBar.Value = eventArgs.id + 1
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub TalleraCETPx1_PostFilePush(ByVal eventSender As Object, ByVal eventArgs As AxSymeNo._DTalleraCETPxEvents_PostFilePushEvent) Handles TalleraCETPx1.PostFilePush
        System.Windows.Forms.Application.DoEvents()
        ' Push results use image index 0, or 4 on failure, so they look different from pull
        ' results.
        If eventArgs.status = 1 Then
            System.Windows.Forms.Application.DoEvents()
            List1.Items.Add("File Sync To Device Completed Successfully. " & DateString & " " & TimeString, 0).EnsureVisible()
        ElseIf eventArgs.status = 2 Then
            System.Windows.Forms.Application.DoEvents()
            List1.Items.Add("File exists and was not overwritten. " & DateString & " " & TimeString, 0).EnsureVisible()
        ElseIf eventArgs.status = 3 Then
            System.Windows.Forms.Application.DoEvents()
            List1.Items.Add("Source File is not newer than destination file. " & DateString & " " & TimeString, 0).EnsureVisible()
        Else
            System.Windows.Forms.Application.DoEvents()
            List1.Items.Add("File Sync To Device Failed.", 4).EnsureVisible()
        End If
        System.Windows.Forms.Application.DoEvents()
        List1.Items.Add("").EnsureVisible()
        System.Windows.Forms.Application.DoEvents()
        ProgressBar.Value = eventArgs.id + 1
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub TalleraCETPx1_PullInfo(ByVal sender As Object, ByVal e As AxSymeNo._DTalleraCETPxEvents_PullInfoEvent) Handles TalleraCETPx1.PullInfo
        System.Windows.Forms.Application.DoEvents()
        ' Value is set to 0 before the range changes, so it stays valid under both the old and the
        ' new Minimum and Maximum.
        ProgressBar.Value = 0
        ProgressBar.Minimum = 0
        ' A count of zero or less gives Maximum 1. This keeps the range from collapsing to 0..0.
        If e.count > 0 Then
            ProgressBar.Maximum = e.count
        Else
            ProgressBar.Maximum = 1
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub TalleraCETPx1_PushInfo(ByVal sender As Object, ByVal e As AxSymeNo._DTalleraCETPxEvents_PushInfoEvent) Handles TalleraCETPx1.PushInfo
        System.Windows.Forms.Application.DoEvents()
        ProgressBar.Value = 0
        ProgressBar.Minimum = 0
        ' This uses the same sizing rule as PullInfo, so one bar serves both directions.
        If e.count > 0 Then
            ProgressBar.Maximum = e.count
        Else
            ProgressBar.Maximum = 1
        End If
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub TalleraCETPx1_FilePullProgress(ByVal sender As Object, ByVal e As AxSymeNo._DTalleraCETPxEvents_FilePullProgressEvent) Handles TalleraCETPx1.FilePullProgress
        System.Windows.Forms.Application.DoEvents()
        ' This handler does not set a range, so progress must already lie within FileProgressBar's
        ' Minimum and Maximum.
        FileProgressBar.Value = e.progress
        System.Windows.Forms.Application.DoEvents()
    End Sub

    Private Sub TalleraCETPx1_FilePushProgress(ByVal sender As Object, ByVal e As AxSymeNo._DTalleraCETPxEvents_FilePushProgressEvent) Handles TalleraCETPx1.FilePushProgress
        System.Windows.Forms.Application.DoEvents()
        FileProgressBar.Value = e.progress
        System.Windows.Forms.Application.DoEvents()
    End Sub

End Class
