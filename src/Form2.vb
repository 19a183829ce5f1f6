Public Class Form2

    '****************************************************************************
    Private Sub Label1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label1.GotFocus, Label2.GotFocus

        ' The yellow path label marks the side that Form1.Form2_Fuellen fills next.
        Label1.BackColor = Label3.BackColor
        Label2.BackColor = Label3.BackColor
        CType(sender, Label).BackColor = Color.Yellow

    End Sub

End Class
