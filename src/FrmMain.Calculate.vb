' Validates the environmental inputs and turns a run into a ranked result list. Each TextChanged
' handler checks its box's text, colors the box green or red, stores the outcome in its own slot
' of the shared Errors array (resistivity 1, chlorides 2, sulfates 3, diameter 4), moves the
' matching scroll bar for accepted values and sets hasChanged. Clicking OK calls Start, which
' reads those flags (and 5 and 6 when StructuralCheck is checked), may ask the user to confirm,
' then fills Sendback with one Environmental_Results per pipe material and calls Update_List.
' Update_List sorts Sendback by service life, drops empty entries and shows each remaining entry
' in ListView1 under a Pass or Fail group, in Sendback order. ListView1_ItemActivate depends on
' that order, using the item's index to read the matching Sendback entry into the Message form.
Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Accepts any number that CInt turns into a positive Integer, with no upper bound. CInt
    ''' rounds, so "0.4" becomes 0 and goes red, and text beyond the Integer range makes CInt raise
    ''' OverflowException.
    ''' </summary>
    Private Sub txt_Resistivity_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Resistivity.TextChanged
        If IsNumeric(txt_Resistivity.Text) Then
            If CInt(txt_Resistivity.Text) > 0 Then
                txt_Resistivity.BackColor = Color.LightGreen
                Errors(1) = False
                ' Minimum is set before Value, so any accepted value from 1 upward fits the scroll
                ' bar's lower end.
                Resistivity_Scroll.Minimum = 1
                ' Maximum stays at 10000 unless the value is larger; for 25000 the Maximum becomes
                ' 25000 so that assigning Value on the next step stays in range.
                If CInt(txt_Resistivity.Text) < 10000 Then
                    Resistivity_Scroll.Maximum = 10000
                Else
                    Resistivity_Scroll.Maximum = CInt(txt_Resistivity.Text)
                End If
                Resistivity_Scroll.Value = CInt(txt_Resistivity.Text)
            Else
                txt_Resistivity.BackColor = Color.Red
                Errors(1) = True
            End If
        Else
            txt_Resistivity.BackColor = Color.Red
            Errors(1) = True
        End If
        ' Set on every edit, valid or not, so any typing marks earlier results stale until Start
        ' completes again.
        hasChanged = True
    End Sub

    Private Sub txt_Chlorides_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Chlorides.DoubleClick
        txt_Chlorides.SelectAll()
    End Sub

    Private Sub txt_Chlorides_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Chlorides.TextChanged
        If IsNumeric(txt_Chlorides.Text) Then
            ' The accepted range is 1 to 30000 inclusive: 30000 goes green, while 30001 or 0 go
            ' red. The operator is And, so both CInt calls always run.
            If CInt(txt_Chlorides.Text) > 0 And CInt(txt_Chlorides.Text) <= 30000 Then
                txt_Chlorides.BackColor = Color.LightGreen
                Errors(2) = False
                Chlorides_Scroll.Minimum = 1
                Chlorides_Scroll.Maximum = 30000
                If CInt(txt_Chlorides.Text) = 0 Then
                    txt_Chlorides.Text = "1"
                End If
                ' The value here is between 1 and 30000, matching the Minimum and Maximum set just
                ' above, so the Value assignment stays in range.
                Chlorides_Scroll.Value = CInt(txt_Chlorides.Text)
            Else
                txt_Chlorides.BackColor = Color.Red
                Errors(2) = True
            End If
        Else
            txt_Chlorides.BackColor = Color.Red
            Errors(2) = True
        End If
        ' Marks the results stale whatever the outcome of the check.
        hasChanged = True
    End Sub

    Private Sub txt_Sulfates_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Sulfates.DoubleClick
        txt_Sulfates.SelectAll()
    End Sub

    Private Sub txt_Sulfates_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Sulfates.TextChanged
        If IsNumeric(txt_Sulfates.Text) Then
            ' The accepted range is 1 to 10000 inclusive; the scroll bar limits below use the same
            ' bounds so Value always fits.
            If CInt(txt_Sulfates.Text) > 0 And CInt(txt_Sulfates.Text) <= 10000 Then
                txt_Sulfates.BackColor = Color.LightGreen
                Errors(3) = False
                Sulfates_Scroll.Minimum = 1
                Sulfates_Scroll.Maximum = 10000
                If CInt(txt_Sulfates.Text) = 0 Then
                    txt_Sulfates.Text = "1"
                End If
                Sulfates_Scroll.Value = CInt(txt_Sulfates.Text)
            Else
                txt_Sulfates.BackColor = Color.Red
                Errors(3) = True
            End If
        Else
            txt_Sulfates.BackColor = Color.Red
            Errors(3) = True
        End If
        ' Marks the results stale whatever the outcome of the check.
        hasChanged = True
    End Sub

    Private Sub txt_Diameter_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Diameter.DoubleClick
        txt_Diameter.SelectAll()
    End Sub

    Private Sub txt_Diameter_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txt_Diameter.TextChanged
        If IsNumeric(txt_Diameter.Text) Then
            ' The range test runs first. The cases below then reject anything that is
            ' not a standard size: 12, 15, 18, 21, 24, then every 6 up to 120. For example, 13
            ' lands in 12.0001 To 14.9999 and goes red, while 36 falls through to Case Else and
            ' goes green.
            If CSng(txt_Diameter.Text) >= 12 And CSng(txt_Diameter.Text) <= 120 Then
                ' Every Case range starts just above a standard size, so the standard size itself
                ' never matches and falls to Case Else. The message fires on each keystroke that
                ' produces a non-standard value: typing "15.5" passes through "15" and "15." (both
                ' green), and only the final "5" raises the box.
                Select Case CSng(txt_Diameter.Text)
                    Case 12.0001 To 14.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 15.0001 To 17.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 18.0001 To 20.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 21.0001 To 23.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 24.0001 To 29.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 30.0001 To 35.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 36.0001 To 41.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 42.0001 To 47.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 48.0001 To 53.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 54.0001 To 59.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 60.0001 To 65.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 66.0001 To 71.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 72.0001 To 77.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 78.0001 To 83.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 84.0001 To 89.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 90.0001 To 95.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 96.0001 To 101.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 102.0001 To 107.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 108.0001 To 113.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 114.0001 To 119.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case 120.0001 To 131.9999
                        txt_Diameter.BackColor = Color.Red
                        Errors(4) = True
                        MsgBox("This is a non standard pipe size. Please check your value.")
                    Case Else
                        txt_Diameter.BackColor = Color.LightGreen
                        Errors(4) = False
                        Diameter_Scroll.Minimum = 12
                        Diameter_Scroll.Maximum = 120
                        ' CInt takes the text as typed. Only values between 12 and 120 reach here,
                        ' matching the Minimum and Maximum just set, so the Value assignment stays
                        ' in range.
                        Diameter_Scroll.Value = CInt(txt_Diameter.Text)
                End Select
            Else
                txt_Diameter.BackColor = Color.Red
                Errors(4) = True
            End If
        Else
            txt_Diameter.BackColor = Color.Red
            Errors(4) = True
        End If
        ' Set whether the diameter passed or failed.
        hasChanged = True
    End Sub

    Private Sub txtCover_Min_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        txtCover_Min.SelectAll()
    End Sub

    Private Sub txtCover_Min_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCover_Min.LostFocus
    End Sub

    Private Sub OK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK.Click
        ' Start clears hasChanged only after a completed run, so a cancelled run keeps the
        ' results marked stale, and any edit made after this click marks them stale again.
        Start()
        ' After a run, focus returns to the pH box with its text selected, so the next value typed
        ' replaces it.
        txt_pH.Focus()
        txt_pH.SelectAll()
    End Sub

    ''' <summary>
    ''' Runs the full analysis in a fixed order: validation prompts, the numeric check, sizing
    ''' Sendback, the pipe calculations, forcing pass flags when the structural check is off, and
    ''' finally Update_List. Any Exit Sub before the end leaves Sendback, the list and hasChanged as
    ''' the previous run left them.
    ''' </summary>
    Private Sub Start()
        Dim indx As Integer
        ' Without the structural check only flags 0 to 4 matter; with it, flags 5 and 6 are also
        ' read. One raised flag is enough to show the prompt.
        Select Case StructuralCheck.Checked
            Case False
                ' Choosing Cancel leaves before Sendback is touched. Choosing OK continues with
                ' the red values as entered.
                If Errors(0) = True Or Errors(1) = True Or Errors(2) = True Or Errors(3) = True Or Errors(4) = True Then
                    If MsgBox("Some values are suspect, please review values highlighted in red" & vbNewLine & vbNewLine & _
                              "Do you want to continue with the entered values", MsgBoxStyle.OkCancel, "Suspect Values") = MsgBoxResult.Cancel Then Exit Sub
                End If
            Case True
                If Errors(0) = True Or Errors(1) = True Or Errors(2) = True Or Errors(3) = True Or Errors(4) = True Or Errors(5) = True Or Errors(6) = True Then
                    If MsgBox("Some values are suspect, please review values highlighted in red" & vbNewLine & vbNewLine & _
                              "Do you want to continue with the entered values", MsgBoxStyle.OkCancel, "Suspect Values") = MsgBoxResult.Cancel Then Exit Sub
                End If
        End Select
        ' Suspect values may be used, but text that is not a number cannot be calculated.
        If Not (IsNumeric(ServiceLifeSelector.Text) And IsNumeric(txt_pH.Text) And IsNumeric(txt_Resistivity.Text) And IsNumeric(txt_Chlorides.Text) And IsNumeric(txt_Sulfates.Text) And IsNumeric(txt_Diameter.Text)) Then MsgBox("Every value must be a number.", MsgBoxStyle.Exclamation) : Exit Sub

        ' Sendback has 17 slots without Mannings12 and 11 with it. Every slot first gets a new,
        ' empty Environmental_Results, so any slot that no calculation replaces is still an object
        ' whose fields Update_List can read. Slot 10 is one example: it stays empty when
        ' reinforced concrete passes cover.
        If Mannings12.Checked = False Then
            ReDim Sendback(16)
            For indx = 0 To 16 'Currently have 17 default pipe types 
                Sendback(indx) = New Environmental_Results
            Next
        End If
        If Mannings12.Checked = True Then
            ReDim Sendback(10)
            For indx = 0 To 10 'Currenlty have 11 default pipe types
                Sendback(indx) = New Environmental_Results
            Next
        End If
        'assumes a standard sized pipe
        'then analyses each one for chemical resistance
        Sendback(0) = Aluminum.Gage_Calculations(True) 'Aluminum function runs twice, change Pitch and runs other part
        Sendback(1) = Aluminized_Steel.Gage_Calculations(True)
        Sendback(2) = Galvanized_Steel.Gage_Calculations(True)

        Sendback(3) = HDPE_Cl_I.Gage_Calculations()
        Sendback(4) = HDPE_Cl_II.Gage_Calculations()
        Sendback(5) = SRPE.Gage_Calculations()
        Sendback(6) = PPP.Gage_Calculations()
        Sendback(7) = PVC.Gage_Calculations()
        Sendback(8) = Steel_Reinforced_Concrete.Gage_Calculations()
        Sendback(9) = Non_Reinforced_Concrete.Gage_Calculations()

        ' Ellipse is True only around this second reinforced-concrete call and is reset straight
        ' after, so every later call runs with it False. Slot 10 gets this result only when slot 8
        ' failed cover.
        If Not Sendback(8).Passed_Cover Then
            Ellipse = True
            Sendback(10) = Steel_Reinforced_Concrete.Gage_Calculations()
        End If
        Ellipse = False
        'optionaly do the other part of ALU and Galv
        If Mannings12.Checked = False Then
            Pitch = Corrugation_Pitch.Two_Point_Sixty_Seven_By_Point_Five
            Sendback(11) = Galvanized_Steel.Gage_Calculations(False)
            Sendback(13) = Aluminized_Steel.Gage_Calculations(False)
            Sendback(15) = Aluminum.Gage_Calculations(False)

            Pitch = Corrugation_Pitch.Three_By_One
            Sendback(12) = Galvanized_Steel.Gage_Calculations(False)
            Sendback(14) = Aluminized_Steel.Gage_Calculations(False)
            Sendback(16) = Aluminum.Gage_Calculations(False)
        End If
        ' When the structural check is off, every slot, placeholders included, is forced to pass
        ' cover and structural. This leaves only the environmental result to decide grouping in
        ' Update_List.
        If Mannings12.Checked Then
            If StructuralCheck.Checked = False Then
                For indx = 0 To 10 'Currenlty have 11 default pipe types
                    Sendback(indx).Passed_Cover = True
                    Sendback(indx).Passed_Structural = True
                Next
            End If
        Else
            If StructuralCheck.Checked = False Then
                For indx = 0 To 16 'Currently have 17 default pipe types 
                    Sendback(indx).Passed_Cover = True
                    Sendback(indx).Passed_Structural = True
                Next
            End If
        End If
        SteelCasingPipeToolStripMenuItem.Enabled = True
        SteelCasingPipeToolStripMenuItem.ToolTipText = ""

        ' AnalysisServiceLife and AnalysisGage are stored together as a pair: the service life
        ' comes from galvanized steel at gage 8, and 8 is recorded with it.
        AnalysisServiceLife = Galvanized_Steel.Calculate_ServiceLife(8)
        AnalysisGage = 8

        Update_List()
        ' Cleared only here, after Update_List has filled the list, so a run that exits early
        ' keeps the results marked stale.
        hasChanged = False
        Exit Sub
    End Sub

    Private Sub Update_List()
        Dim tempsort As New Environmental_Results
        ' An exchange sort, descending by ServiceLife: for each i, every later slot with a longer
        ' life is swapped into i. For example, lives 20, 50, 35 become 50, 20, 35 when i is 0,
        ' then 50, 35, 20 when i is 1.
        For i = LBound(Sendback) To UBound(Sendback) - 1
            For k = i + 1 To UBound(Sendback)
                If Sendback(i).ServiceLife < Sendback(k).ServiceLife Then
                    tempsort = Sendback(i)
                    Sendback(i) = Sendback(k)
                    Sendback(k) = tempsort
                End If
            Next k
        Next

        'following code takes null values from sendback out of its database
        Dim EnviroResults As New List(Of Environmental_Results)()
        For indx As Integer = LBound(Sendback) To UBound(Sendback)
            ' An entry is dropped only when Structural_Type, Pipe_Type and Pipe_Result are all Nothing.
            ' That covers placeholder slots no calculation replaced, such as index 10 when
            ' concrete passed cover.
            If Not (Sendback(indx).Structural_Type Is Nothing And Sendback(indx).Pipe_Type Is Nothing And Sendback(indx).Pipe_Result Is Nothing) Then
                EnviroResults.Add(Sendback(indx))
            End If
        Next indx
        ' The array is replaced by the list's own array of exact length, so Sendback keeps only
        ' the kept entries and its indexes line up with the list items added below. The ReDim is
        ' overwritten by the assignment that follows.
        If EnviroResults.Count <> Sendback.Length Then
            ReDim Sendback(EnviroResults.Count)
            Sendback = EnviroResults.ToArray
        End If
        'above code takes null values from sendback out of its database 


        ListView1.Items.Clear()
        Dim listItem As ListViewItem
        Dim passGroup As New ListViewGroup
        Dim failGroup As New ListViewGroup

        ' Both groups are cleared and rebuilt on every run, and each item below is tied to the new
        ' group objects.
        ListView1.Groups.Clear()            'adds pass / fail groups to the list in two calls
        passGroup.Name = "Pass"
        passGroup.Header = "Pass"
        passGroup.HeaderAlignment = HorizontalAlignment.Left
        failGroup.Name = "Fail"
        failGroup.Header = "Fail"
        failGroup.HeaderAlignment = HorizontalAlignment.Left
        ListView1.Groups.Add(passGroup)
        ListView1.Groups.Add(failGroup)

        ' One item is added per Sendback entry, failed ones included and in array order. This
        ' keeps each item's Index equal to its Sendback index, which ListView1_ItemActivate relies
        ' on.
        For Each Case_Result As Environmental_Results In Sendback
            listItem = New ListViewItem
            If Not StructuralCheck.Checked Then
                listItem = New ListViewItem
                listItem.Text = String.Format("({0}) {1} {2}", Case_Result.Structural_Type, Case_Result.Pipe_Type, Case_Result.Pipe_Result)
                listItem.Name = Case_Result.Pipe_Type
                ' In Visual Basic, comparing a number with Nothing compares with zero, so a zero
                ' service life is put in Fail. Fail items get no subitems, which leaves the gage
                ' and life columns blank.
                If Case_Result.ServiceLife <> Nothing And Case_Result.Passed_Environmental Then
                    If Case_Result.Gage <> Nothing Then listItem.SubItems.Add(Case_Result.Gage.ToString) Else listItem.SubItems.Add("")
                    ' Only HDPE, PVC, PP and SRPE lives are capped in the display: a life of 130
                    ' shows as "100+", while any other type shows its computed value.
                    If (Case_Result.Structural_Type = "HDPE" Or Case_Result.Structural_Type = "PVC" Or Case_Result.Structural_Type = "PP" Or Case_Result.Structural_Type = "SRPE") And Case_Result.ServiceLife >= 100 Then listItem.SubItems.Add("100+") Else listItem.SubItems.Add(Case_Result.ServiceLife.ToString)
                    listItem.Group = passGroup
                Else
                    listItem.Group = failGroup
                End If
                If Case_Result.Environmental_SpecialNote <> "" Then
                    listItem.BackColor = Color.Yellow
                End If
                ' Checked after the environmental note, so when both notes exist the row ends up
                ' Salmon rather than Yellow.
                If Case_Result.Structural_Warning <> "" Then
                    listItem.BackColor = Color.Salmon
                End If

            Else
                ' In structural mode an item joins Pass only if it passes environmental,
                ' structural and cover. An item that passes the first two but fails cover still
                ' gets its gage and life, plus a third column reading "Fail", and goes to
                ' failGroup.
                listItem = New ListViewItem
                ' For a String, the = comparison treats Nothing and "" as equal, so an empty class
                ' also gets the plain text without the class.
                If Not Case_Result.Pipe_Concrete_Class = Nothing Then
                    listItem.Text = String.Format("({0}) {1} {2}, CL {3}", Case_Result.Structural_Type, Case_Result.Pipe_Type, Case_Result.Pipe_Result, Case_Result.Pipe_Concrete_Class)
                    listItem.Name = Case_Result.Pipe_Type
                Else
                    listItem.Text = String.Format("({0}) {1} {2}", Case_Result.Structural_Type, Case_Result.Pipe_Type, Case_Result.Pipe_Result)
                    listItem.Name = Case_Result.Pipe_Type
                End If
                If Case_Result.Passed_Environmental And Case_Result.Passed_Structural Then
                    If Case_Result.Gage <> Nothing Then listItem.SubItems.Add(Case_Result.Gage.ToString) Else listItem.SubItems.Add("")
                    If (Case_Result.Structural_Type = "HDPE" Or Case_Result.Structural_Type = "PVC" Or Case_Result.Structural_Type = "PP" Or Case_Result.Structural_Type = "SRPE") And Case_Result.ServiceLife >= 100 Then listItem.SubItems.Add("100+") Else listItem.SubItems.Add(Case_Result.ServiceLife.ToString)
                    If Case_Result.Passed_Cover Then listItem.SubItems.Add("Pass") : listItem.Group = passGroup Else listItem.SubItems.Add("Fail") : listItem.Group = failGroup
                Else
                    listItem.Group = failGroup
                End If
                If Case_Result.Environmental_SpecialNote <> "" Then
                    listItem.BackColor = Color.Yellow
                End If
                If Case_Result.Structural_Warning <> "" Then
                    listItem.BackColor = Color.Salmon
                End If

            End If
            ListView1.Items.Add(listItem)
            ' Cleared so the next pass starts from a fresh item.
            listItem = Nothing
        Next
    End Sub

    ''' <summary>
    ''' Rebuilds the Message form's rich text for the activated item. Each section is added only
    ''' when its field is set. Each heading is appended, located with Find and made bold; then its
    ''' value is appended and set in the regular font.
    ''' </summary>
    Private Sub ListView1_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView1.ItemActivate
        'currently loads the selected message
        ' Font to control the way TextBox1's text looks after a specific range has been modified.
        Dim FontBig As New Font("Arial", 12, FontStyle.Bold)
        Dim Font As New Font("Arial", 10, FontStyle.Bold)
        Dim Font1 As New Font("Arial", 10, FontStyle.Regular)

        Message.Show()
        Message.TextBox1.Clear()
        With Message.TextBox1
            ' The selected item's Index is used directly as a Sendback index. This works because
            ' Update_List adds items in Sendback order.
            If Not Sendback(ListView1.SelectedItems(0).Index).Pipe_Type = Nothing Then
                Dim findD As String = Sendback(ListView1.SelectedItems(0).Index).Pipe_Type 'found this line is not in messagebox but this is the variable that shows what this design is i.e. North Illinois River 12 x 8
                .Text &= findD & vbCrLf & vbCrLf
                ' The box was just cleared, so the design name is the first text in it and Find
                ' locates it at the start.
                .Select(.Find(findD), Len(findD))
                .SelectionAlignment = HorizontalAlignment.Center
                .SelectionFont = FontBig
            End If
            If Not Sendback(ListView1.SelectedItems(0).Index).MessageBoxText = Nothing Then
                Dim findE As String = Sendback(ListView1.SelectedItems(0).Index).MessageBoxText
                .AppendText(findE + vbCrLf)
                ' Find returns the first match of the text, and that selection is the range that
                ' gets the regular font.
                .Select(.Find(findE), Len(findE))
                .SelectionFont = Font1
            End If
            If Not (Sendback(ListView1.SelectedItems(0).Index).Gage = 0) Then
                Dim findD As String = Sendback(ListView1.SelectedItems(0).Index).Gage.ToString
                .AppendText("Pipe Gage: ")
                .Select(.Find("Pipe Gage: "), Len("Pipe Gage: "))
                .SelectionAlignment = HorizontalAlignment.Left
                .SelectionFont = Font
                .AppendText(vbTab + vbTab + vbTab + findD + vbCrLf)
                ' The reverse search finds the last occurrence, which is the value just appended.
                ' An identical number earlier in the text, such as "8" inside the message, is not
                ' picked up.
                .Select(.Find(findD, RichTextBoxFinds.Reverse), Len(findD))
                .SelectionFont = Font1
            End If
            If Not (Sendback(ListView1.SelectedItems(0).Index).Structural_Dimension = Nothing) Then
                Dim findD As String = Sendback(ListView1.SelectedItems(0).Index).Structural_Dimension.ToString
                .AppendText("Pipe Diameter: ")
                .Select(.Find("Pipe Diameter: "), Len("Pipe Diameter: "))
                .SelectionAlignment = HorizontalAlignment.Left
                .SelectionFont = Font
                .AppendText(vbTab + vbTab + findD + vbCrLf)
                .Select(.Find(findD, RichTextBoxFinds.Reverse), Len(findD))
                .SelectionFont = Font1
            End If
            ' ServiceLife compared with Nothing means zero here, so a zero life leaves out the
            ' whole line.
            If Not (Sendback(ListView1.SelectedItems(0).Index).ServiceLife = Nothing) Then
                Dim findD As String = Sendback(ListView1.SelectedItems(0).Index).ServiceLife.ToString
                .AppendText("Estimated Service Life: ")
                .Select(.Find("Estimated Service Life: "), Len("Estimated Service Life: "))
                .SelectionAlignment = HorizontalAlignment.Left
                .SelectionFont = Font
                .AppendText(vbTab + findD + vbCrLf)
                .Select(.Find(findD, RichTextBoxFinds.Reverse), Len(findD))
                .SelectionFont = Font1
            End If
            ' For a String, the = comparison with Nothing is also true for "", so an empty note
            ' adds no section.
            If Not Sendback(ListView1.SelectedItems(0).Index).Environmental_SpecialNote = Nothing Then
                Dim findd As String = Sendback(ListView1.SelectedItems(0).Index).Environmental_SpecialNote
                .AppendText("Environmental Note: " & vbCrLf)
                .Select(.Find("Environmental Note: "), Len("Environmental Note: "))
                .SelectionAlignment = HorizontalAlignment.Left
                .SelectionFont = Font
                .AppendText(findd & vbCrLf)
                .Select(.Find(findd), Len(findd))
                .SelectionFont = Font1
            End If
            If Not Sendback(ListView1.SelectedItems(0).Index).Structural_Warning = Nothing Then
                Dim findd As String = Sendback(ListView1.SelectedItems(0).Index).Structural_Warning
                .AppendText("Structural Note: " & vbCrLf)
                .Select(.Find("Structural Note: "), Len("Structural Note: "))
                .SelectionAlignment = HorizontalAlignment.Left
                .SelectionFont = Font
                .AppendText(findd & vbCrLf)
                .Select(.Find(findd), Len(findd))
                .SelectionFont = Font1
            End If
            ' The concrete settings note is shown only for RCP and NRCP, with or without a class
            ' line before it.
            If Sendback(ListView1.SelectedItems(0).Index).Structural_Type = "RCP" Or Sendback(ListView1.SelectedItems(0).Index).Structural_Type = "NRCP" Then
                If Not Sendback(ListView1.SelectedItems(0).Index).Pipe_Concrete_Class = "" Then
                    Dim findd As String = Sendback(ListView1.SelectedItems(0).Index).Pipe_Concrete_Class
                    .AppendText("Concrete Class: ")
                    .Select(.Find("Concrete Class: "), Len("Concrete Class: "))
                    .SelectionAlignment = HorizontalAlignment.Left
                    .SelectionFont = Font
                    .AppendText(vbTab + vbTab + findd & vbCrLf)
                    .Select(.Find(findd), Len(findd) + 1)
                    .SelectionFont = Font1
                    ' The note is built from My.Settings SacksofCement and WaterRatio. The same
                    ' string is built again for Find and Len, so all three must stay identical for
                    ' the regular font to cover the whole sentence.
                    .AppendText("Results are based on " & My.Settings.SacksofCement & " sacks of cement and a total water ratio (including water in aggregate) of " & My.Settings.WaterRatio & "%, not nessesary the right values for the concrete class choosen, to change the values go to settings and then concrete" & vbCrLf)
                    .Select(.Find("Results are based on " & My.Settings.SacksofCement & " sacks of cement and a total water ratio (including water in aggregate) of " & My.Settings.WaterRatio & "%, not nessesary the right values for the concrete class choosen, to change the values go to settings and then concrete"), Len("Results are based on " & My.Settings.SacksofCement & " sacks of cement and a total water ratio (including water in aggregate) of " & My.Settings.WaterRatio & "%, not nessesary the right values for the concrete class choosen, to change the values go to settings and then concrete"))
                    .SelectionFont = Font1

                Else
                    ' With no concrete class, only the settings note is added; it is built the
                    ' same way as above.
                    .AppendText("Results are based on " & My.Settings.SacksofCement & " sacks of cement and a total water ratio (including water in aggregate) of " & My.Settings.WaterRatio & "%, not nessesary the right values for the concrete class choosen, to change the values go to settings and then concrete" & vbCrLf)
                    .Select(.Find("Results are based on " & My.Settings.SacksofCement & " sacks of cement and a total water ratio (including water in aggregate) of " & My.Settings.WaterRatio & "%, not nessesary the right values for the concrete class choosen, to change the values go to settings and then concrete"), Len("Results are based on " & My.Settings.SacksofCement & " sacks of cement and a total water ratio (including water in aggregate) of " & My.Settings.WaterRatio & "%, not nessesary the right values for the concrete class choosen, to change the values go to settings and then concrete"))
                    .SelectionFont = Font1
                End If
            End If
            ' Moves the caret to the start and clears the last selection, so the finished text is
            ' not left highlighted.
            .Select(0, 0)
        End With
        Message.Show()
        ' The window title is the design name Pipe_Type, which is empty if Pipe_Type is empty.
        Message.Text = Sendback(ListView1.SelectedItems(0).Index).Pipe_Type
    End Sub
End Class
