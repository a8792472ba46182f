Public Class Form8

    ' Shows the current state of the four Optionen menu items each time the dialog opens.
    Private Sub Form8_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        CheckBox1.Checked = Form1.BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.Checked
        CheckBox2.Checked = Form1.LückenInVorsortierungAutomatischSchließenToolStripMenuItem.Checked
        CheckBox3.Checked = Form1.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.Checked
        CheckBox4.Checked = Form1.ErweiterteOptionenAnzeigenToolStripMenuItem.Checked
    End Sub

    ' Writes the boxes back to the menu items; Form1_FormClosing saves them to settings.cfg.
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Form1.BeimStartPrüfenObNeueTransponderlistenZurVerfügungStehenToolStripMenuItem.Checked = CheckBox1.Checked
        Form1.LückenInVorsortierungAutomatischSchließenToolStripMenuItem.Checked = CheckBox2.Checked
        Form1.VerschlüsselteKanäleAlsUnverschlüsselteImWMCAnzeigenToolStripMenuItem.Checked = CheckBox3.Checked
        Form1.ErweiterteOptionenAnzeigenToolStripMenuItem.Checked = CheckBox4.Checked
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

End Class
