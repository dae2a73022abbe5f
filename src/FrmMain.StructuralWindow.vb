' Manages the main form's structural-window controls. Closing the check panel copies cover
' thickness, cover type and pavement thickness into summary labels and shows them. Pavement
' thickness is held at "0" whenever the cover type is Unpaved, so the missing-thickness prompt
' appears only for other cover types. The calculate button runs CalculateData only when MtTextBox
' holds a number.
Option Strict On
Option Explicit On

Partial Public Class FrmMain
    Inherits System.Windows.Forms.Form

    Private Sub CloseSTWindow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CloseSTWindow.Click
        If IsNumeric(PavementThickness.Text) Then
            ' CInt rounds, so 0.4 becomes 0 and triggers the prompt, while 0.6 becomes 1 and skips
            ' it.
            If CInt(PavementThickness.Text) < 1 And Select_Cover_Type.Text <> "Unpaved" Then
                If MsgBox("Nothing entered for Pavement Thickness. Continue?", MsgBoxStyle.OkCancel) = MsgBoxResult.Ok Then
                    Me.ShowSTWindow.Visible = True
                    Me.StCheckPanel.Visible = False
                    Me.Label21.Text = Me.CoverThickness.Text & " inches"
                    Me.Label20.Text = Me.Select_Cover_Type.Text
                    Me.Label23.Text = PavementThickness.Text & " inches"
                    Me.Label18.Visible = True
                    Me.Label19.Visible = True
                    Me.Label20.Visible = True
                    Me.Label21.Visible = True
                    Me.Label22.Visible = True
                    Me.Label23.Visible = True
                Else
                    Exit Sub
                End If
            Else
                Me.ShowSTWindow.Visible = True
                Me.StCheckPanel.Visible = False
                Me.Label21.Text = Me.CoverThickness.Text & " inches"
                Me.Label20.Text = Me.Select_Cover_Type.Text
                Me.Label23.Text = PavementThickness.Text & " inches"
                Me.Label18.Visible = True
                Me.Label19.Visible = True
                Me.Label20.Visible = True
                Me.Label21.Visible = True
                Me.Label22.Visible = True
                Me.Label23.Visible = True
            End If
        ElseIf Not IsNumeric(PavementThickness.Text) Then
            ' A non-numeric entry is replaced with zero and the summary stays hidden, so a second
            ' click proceeds with that zero.
            PavementThickness.Text = "0"
        End If
    End Sub

    Private Sub PavementThickness_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PavementThickness.TextChanged
        If Me.Select_Cover_Type.Text = "Unpaved" Then
            If Me.PavementThickness.Text <> "0" Then
                ' Setting the text raises this handler again, but the inner check ends that repeat
                ' once the text is already "0".
                Me.PavementThickness.Text = "0"
            End If
        End If
    End Sub

    Private Sub JbscCalc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles JbscCalc.Click
        ' Non-numeric input is ignored without any message.
        If IsNumeric(MtTextBox.Text) Then
            CalculateData()
        End If
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
