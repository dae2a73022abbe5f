<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window as the program uses it, shown once so that its Load handler has run, with the
''' default inputs in its boxes.
''' </summary>
Friend Module Program
    Friend Function MainForm() As CSLE.FrmMain
        Dim Form As CSLE.FrmMain = CSLE.My.MyProject.Forms.FrmMain
        If Not Form.Visible Then Form.Show()
        Form.StructuralCheck.Checked = False
        Form.ServiceLifeSelector.Text = "100"
        Form.Mannings12.Checked = True
        Form.txt_pH.Text = "7"
        Form.txt_Resistivity.Text = "2500"
        Form.txt_Chlorides.Text = "2000"
        Form.txt_Sulfates.Text = "1500"
        Form.txt_Diameter.Text = "36"
        Return Form
    End Function

    ''' <summary>
    ''' The listed row whose text starts with the given structural type, e.g. "(SRAP)".
    ''' </summary>
    Friend Function Row(ByVal Form As CSLE.FrmMain, ByVal Type As String) As ListViewItem
        For Each Item As ListViewItem In Form.ListView1.Items
            If Item.Text.StartsWith(Type) Then Return Item
        Next
        Return Nothing
    End Function
End Module
