Namespace Infection
    Public Class Form1

        Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            ' Mono saves a setting still at its default as an empty value; writing it back once
            ' keeps the default Black for the next start.
            My.Settings.BackColor = BackColor
            frmTips.Show()
        End Sub

        Private Sub btnColour_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColour.Click
            If ColorDialog1.ShowDialog() = DialogResult.OK Then BackColor = ColorDialog1.Color
        End Sub
    End Class
End Namespace
