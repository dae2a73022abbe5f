Imports System.IO
Imports System.Reflection

Public NotInheritable Class SplashScreen1Old

#Region "Implementation"
    ''' <summary>
    ''' Loaded when the form is constructed, before Load runs.
    ''' </summary>
    Private imgSplash As Image = Image.FromStream(GetResource("CSLE Splash Screen.gif"))
    ' Path identifier for the assembly that this form resides in. This allows 
    ' us to access properties about the assembly itself as well as access any 
    ' embedded resources (images, sounds, etc.).
    Private Shared m_Assembly As Assembly = _
        Assembly.GetExecutingAssembly()
    ''' <summary>
    ''' Spaces become underscores to form the resource prefix, e.g. assembly "A B" and file "x.gif"
    ''' give "A_B.x.gif".
    ''' </summary>
    Private Shared m_AssemblyPath As String = _
        m_Assembly.GetName().Name.Replace(" ", "_")

    ' Gets a stream for the specified resource. If it is not found, nothing
    ' is returned.
    Shared Public Function GetResource(ByVal FileName As String) As Stream
        Return m_Assembly.GetManifestResourceStream(m_AssemblyPath & "." & FileName)
    End Function

    Private Sub SplashScreen_Load(ByVal sender As Object, _
        ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Visible = False
        ' T1 fires after 10,000 ms (10 s) and then closes the form.
        T1.Enabled = True
        T1.Start()
    End Sub

    Private Sub T1_Tick(ByVal sender As System.Object, _
            ByVal e As System.EventArgs) Handles T1.Tick
        ' Stop before Dispose so no further tick fires while the form closes.
        T1.Stop()
        T1.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' A click ends the splash early, the same way the timer does.
    ''' </summary>
    Protected Overrides Sub OnClick(ByVal e As System.EventArgs)
        T1.Stop()
        T1.Dispose()
        Me.Close()
    End Sub

    ' The picture covers the form, so its clicks end the splash too.
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        OnClick(e)
    End Sub
#End Region

End Class
