''' <summary>
''' Lets the user pick one of thirteen radio buttons and stores the matching mapping name in the
''' TPMapping variable when Button1 is clicked. Each checked button writes its own fixed string,
''' such as "ASTRA192" for RadioButton1 or "KABEL_1" for RadioButton13, and closes the form. If no
''' button is checked, an error message box appears, the form stays open and TPMapping keeps its
''' previous value.
''' </summary>
Public Class Form6

    Private Sub Label1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.Click

    End Sub

    ''' <summary>
    ''' Close does not leave this handler, so every later check still runs. If several buttons were
    ''' checked, the highest-numbered one would write TPMapping last and its value would stand.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If RadioButton1.Checked = True Then
            TPMapping = "ASTRA192"
            Me.Close()
        End If
        If RadioButton2.Checked = True Then
            TPMapping = "ASTRA235"
            Me.Close()
        End If
        If RadioButton3.Checked = True Then
            TPMapping = "ASTRA282"
            Me.Close()
        End If
        If RadioButton4.Checked = True Then
            TPMapping = "HB130"
            Me.Close()
        End If
        If RadioButton5.Checked = True Then
            TPMapping = "AB3550"
            Me.Close()
        End If
        If RadioButton6.Checked = True Then
            TPMapping = "KABELBW"
            Me.Close()
        End If
        If RadioButton7.Checked = True Then
            TPMapping = "KABELDE"
            Me.Close()
        End If
        If RadioButton8.Checked = True Then
            TPMapping = "KABELTC"
            Me.Close()
        End If
        If RadioButton9.Checked = True Then
            TPMapping = "KABELUM"
            Me.Close()
        End If
        If RadioButton10.Checked = True Then
            TPMapping = "KABELPC"
            Me.Close()
        End If
        If RadioButton11.Checked = True Then
            TPMapping = "KABELMK"
            Me.Close()
        End If
        If RadioButton12.Checked = True Then
            TPMapping = "KABEL_0"
            Me.Close()
        End If
        If RadioButton13.Checked = True Then
            TPMapping = "KABEL_1"
            Me.Close()
        End If
        ' This is reached only when all thirteen buttons are unchecked. The German message asks
        ' the user to choose the list onto which the selected transponder list should be mapped.
        If RadioButton1.Checked = False And RadioButton2.Checked = False And RadioButton3.Checked = False And RadioButton4.Checked = False And RadioButton5.Checked = False And RadioButton6.Checked = False And RadioButton7.Checked = False And RadioButton8.Checked = False And RadioButton9.Checked = False And RadioButton12.Checked = False And RadioButton11.Checked = False And RadioButton10.Checked = False And RadioButton13.Checked = False Then
            MsgBox("Bitte Eine Liste auswählen auf die die ausgewählte Transponderliste gemappt werden soll !", MsgBoxStyle.Critical)
        End If

    End Sub


    Private Sub Form6_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
End Class
