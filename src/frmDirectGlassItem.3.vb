Imports System.Data.Sql
Imports System.Data.SqlClient
Imports Extensions
Partial Public Class frmDirectGlassItem
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Enter moves focus forward among tab-stop controls, including nested ones. Wrap is off, so
    ''' Enter on the last control leaves focus where it is. Setting SuppressKeyPress stops the Enter
    ''' character from reaching the focused control, so no KeyPress is raised for it.
    ''' </summary>
    Private Sub frm_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Enter Then
            Me.SelectNextControl(Me.ActiveControl, True, True, True, False)
            e.SuppressKeyPress = True
        End If
    End Sub

    ''' <summary>
    ''' This searches only the direct children of pEnt (nested is off) and wraps back to the first
    ''' one after the last.
    ''' </summary>
    Private Sub Form1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        If e.KeyChar = Chr(13) Then
            e.Handled = True
            pEnt.SelectNextControl(Me.ActiveControl, True, True, False, True)
        End If
    End Sub

    ''' <summary>
    ''' Resize fires repeatedly while the window is dragged and also on minimize, when the client
    ''' area is zero-sized, so Display runs for each of these sizes.
    ''' </summary>
    Private Sub frm_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        Display()
    End Sub
End Class
