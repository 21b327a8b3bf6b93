' Start dialog that shows rechner either empty or with its load menu item triggered, then closes
' itself.
Option Strict On

Public Class choose

    Private Sub new_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles new_button.Click
        rechner.Show()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub load_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_button.Click
        Me.Hide()
        rechner.Show()
        ' Raises the menu item's Click handlers as if a user had chosen it.
        rechner.LadenToolStripMenuItem.PerformClick()
        Me.Close()
    End Sub

    Private Sub choose_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Focus()
    End Sub
End Class
