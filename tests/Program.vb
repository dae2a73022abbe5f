<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window as the program uses it, shown once so that its Load handler has run.
''' </summary>
Friend Module Program
    Friend Function MainForm() As CSLE.FrmMain
        Dim Form As CSLE.FrmMain = CSLE.My.MyProject.Forms.FrmMain
        If Not Form.Visible Then Form.Show()
        Return Form
    End Function
End Module
