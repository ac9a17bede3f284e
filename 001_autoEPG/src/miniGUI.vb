''' <summary>
''' Shows a small window docked in the bottom-right corner of the primary screen's working area,
''' keeping the main form hidden until needed. Loading it hides the default frmMain instance and
''' takes both forms off the taskbar. Each of the five image clicks undoes that, showing frmMain and
''' putting it back on the taskbar. Any key press pops up a message box with the typed character.
''' </summary>
Public Class miniGUI

    Private Sub mini_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles MyBase.KeyPress

        MsgBox(e.KeyChar)

    End Sub

    Private Sub mini_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        frmMain.Hide()
        frmMain.ShowInTaskbar = False
        Me.ShowInTaskbar = False
        Top = Screen.PrimaryScreen.WorkingArea.Bottom - Me.Height
        Left = Screen.PrimaryScreen.WorkingArea.Right - Me.Width

    End Sub

    Private Sub imgB_Click(sender As System.Object, e As System.EventArgs) Handles imgB.Click
        frmMain.Show()
        frmMain.ShowInTaskbar = True
    End Sub

    Private Sub imgCopy_Click(sender As System.Object, e As System.EventArgs) Handles imgCopy.Click
        frmMain.Show()
        frmMain.ShowInTaskbar = True
    End Sub

    Private Sub imgED_Click(sender As System.Object, e As System.EventArgs) Handles imgED.Click
        frmMain.Show()
        frmMain.ShowInTaskbar = True
    End Sub

    Private Sub imgG_Click(sender As System.Object, e As System.EventArgs) Handles imgG.Click
        frmMain.Show()
        frmMain.ShowInTaskbar = True
    End Sub

    Private Sub imgI_Click(sender As System.Object, e As System.EventArgs) Handles imgI.Click
        frmMain.Show()
        frmMain.ShowInTaskbar = True
    End Sub
End Class
