''' <summary>
''' Settings > Concrete...: shows and edits the sacks of cement and the water ratio that the
''' reinforced-concrete service life is based on. OK stores them in the settings, Cancel leaves them.
''' </summary>
Public Class FrmConcrete

    Private Sub FrmConcrete_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtSacksofCement.Text = My.Settings.SacksofCement
        txtWaterRatio.Text = My.Settings.WaterRatio
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        My.Settings.SacksofCement = txtSacksofCement.Text
        My.Settings.WaterRatio = txtWaterRatio.Text
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
