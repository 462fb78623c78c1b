Imports System.IO

Partial Public Class Form1
    Inherits MetroFramework.Forms.MetroForm

    Private Sub InserisciPasswordToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InserisciPasswordToolStripMenuItem.Click
        showPasswordInput(True)
    End Sub

    ''' <summary>
    ''' FormClosing of the window that a dragged-out tab went to: its pages go back into
    ''' TabControlMain before the window and its controls are disposed.
    ''' </summary>
    Sub bringBackTo(sender As Object, e As FormClosingEventArgs)
        For Each tc In CType(sender, Form).Controls.OfType(Of TabControl)()
            For Each page As TabPage In tc.TabPages.Cast(Of TabPage)().ToList()
                TabControlMain.TabPages.Add(page)
            Next
        Next
    End Sub

    ''' <summary>
    ''' A bulletin item is named after its file in the bollettini folder; the file opens with its
    ''' associated program.
    ''' </summary>
    Sub bollettino_click(sender As Object, e As EventArgs)
        Try
            Process.Start(Path.Combine(Application.StartupPath, "bollettini", CType(sender, ToolStripItem).Text))
        Catch ex As Exception
            AggiornaLog(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Gives every control below parent, at any depth, the theme's back and text colours.
    ''' </summary>
    Sub applyChildControlThemeEx(parent As Control, dColor As Color, tColor As Color)
        For Each ctrl As Control In parent.Controls
            ctrl.BackColor = dColor
            ctrl.ForeColor = tColor
            applyChildControlThemeEx(ctrl, dColor, tColor)
        Next
    End Sub
End Class
