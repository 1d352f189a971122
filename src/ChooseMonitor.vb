Public Class ChooseMonitor

    ''' <summary>
    ''' The list holds the same names, in the same order, as Configure's cbMonitorModel, so the
    ''' chosen index can be handed to InitializeSoftwareINI through iMonModelInitIndex.
    ''' </summary>
    Private Sub ChooseMonitor_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        cbMonitorModel.SelectedIndex = iMonModelInitIndex
    End Sub

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        Close()
    End Sub

    ''' <summary>
    ''' ChooseTonnageMonitor waits until strMonModelChosen is set, so the choice is stored on
    ''' every way of closing, the title-bar X included.
    ''' </summary>
    Private Sub ChooseMonitor_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If cbMonitorModel.SelectedIndex < 0 Then cbMonitorModel.SelectedIndex = 0
        iMonModelInitIndex = cbMonitorModel.SelectedIndex
        bStartInVeiwerMode = chkViewerMode.Checked
        strMonModelChosen = cbMonitorModel.SelectedItem.ToString
    End Sub

End Class
