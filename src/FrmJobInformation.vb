''' <summary>
''' Settings > Job Information...: the job fields and the date that head the printed reports. OK
''' stores them in the settings, Cancel leaves them.
''' </summary>
Public Class FrmJobInformation

    ''' <summary>
    ''' Each control is filled from the stored settings, so the dialog shows the values last saved
    ''' with OK and not edits that were abandoned with Cancel.
    ''' </summary>
    Private Sub FrmJobInformation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtProjectName.Text = My.Settings.ProjectName
        txtFMNumber.Text = My.Settings.FMNumber
        txtSectionNumber.Text = My.Settings.SectionNumber
        txtStructureNumber.Text = My.Settings.StructureNumber
        txtStation.Text = My.Settings.Station
        txtBoringNumberLocation.Text = My.Settings.BoringNumberLocation
        txtCounty.Text = My.Settings.County
        txtDesigner.Text = My.Settings.Designer
        ' A DateTimePicker rejects a Value outside its MinDate to MaxDate range, so a stored date
        ' there throws here.
        dtpReportDate.Value = My.Settings.ReportDate
    End Sub

    ''' <summary>
    ''' Every field is written back before closing, and setting DialogResult to OK lets the caller
    ''' tell a save from a cancel.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.ProjectName = txtProjectName.Text
        My.Settings.FMNumber = txtFMNumber.Text
        My.Settings.SectionNumber = txtSectionNumber.Text
        My.Settings.StructureNumber = txtStructureNumber.Text
        My.Settings.Station = txtStation.Text
        My.Settings.BoringNumberLocation = txtBoringNumberLocation.Text
        My.Settings.County = txtCounty.Text
        My.Settings.Designer = txtDesigner.Text
        My.Settings.ReportDate = dtpReportDate.Value
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Closes without writing anything, so the settings keep their earlier values.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
