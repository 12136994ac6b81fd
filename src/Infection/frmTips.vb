' Sets Label1's background to Form1's background color whenever this form loads.
Namespace Infection
    Public Class frmTips

        Private Sub frmTips_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Label1.BackColor = Form1.BackColor
        End Sub
    End Class
End Namespace
