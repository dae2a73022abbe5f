Public Class PPP
    Private Const ServiceLife As Integer = 100
    Public Shared Function Gage_Calculations() As Environmental_Results
        Dim sendBack As New Environmental_Results
        sendBack.Pipe_Type = "Polypropylene"
        sendBack.Structural_Type = "PP"

        ' Selections up to and including 100 pass, and every passing result reports ServiceLife
        ' 100.
        If CInt(FrmMain.ServiceLifeSelector.Text) <= ServiceLife Then
            Dim Thickness As Single
            Select Case CInt(FrmMain.txt_Diameter.Text)
                Case 12 : Thickness = 0.0937
                Case 15 : Thickness = 0.11
                Case 18 : Thickness = 0.15
                Case 24 : Thickness = 0.1525
                Case 30 : Thickness = 0.1955
                Case 36 : Thickness = 0.2085
                Case 42 : Thickness = 0.178
                Case 48 : Thickness = 0.293
                Case 60 : Thickness = 0.249
                Case Else
                    ' Returns from inside the Select, so prepareSendback never receives an unset
                    ' Thickness.
                    Return failedEnvironmental("UNAVAILABLE in this size", sendBack)
            End Select
            Return prepareSendback(Thickness, sendBack)
        Else
            Return failedEnvironmental("CANNOT be used", sendBack)
        End If
    End Function
    Private Shared Function prepareSendback(ByVal gage As Single, ByVal sendBack As Environmental_Results) As Environmental_Results
        sendBack.Passed_Environmental = True
        sendBack.Passed_Structural = True
        sendBack.Structural_Dimension = CInt(FrmMain.txt_Diameter.Text)
        sendBack.ServiceLife = ServiceLife

        sendBack.GageInches = gage
        If FrmMain.StructuralCheck.Checked = True Then
            Cover.Check_Min(sendBack)
            If sendBack.Passed_Cover = True Then
                Cover.Check_Max(sendBack)
            End If
        End If
        Return sendBack
    End Function
    Private Shared Function failedEnvironmental(ByVal message As String, ByVal sendBack As Environmental_Results) As Environmental_Results
        sendBack.Passed_Environmental = False
        sendBack.Pipe_Result = message
        ' Gives for example: PP unavailable in this size. Diameter = 20".
        sendBack.MessageBoxText = sendBack.Structural_Type + " " + sendBack.Pipe_Result.ToLower + ". Diameter = " + FrmMain.txt_Diameter.Text + ControlChars.Quote + "."
        Return sendBack
    End Function

End Class
