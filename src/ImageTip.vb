' Shows a picture as a tooltip, treating each control's tooltip text as the name of an image in
' the project's resources. Popup looks the image up first to size the tip, then Draw loads it
' again and paints it.
Option Explicit On
Imports System.Windows.Forms.ToolTip

Public Class ImageTip
    Inherits ToolTip

    Public Sub New()
        OwnerDraw = True
        IsBalloon = False
    End Sub

    Private Sub ImageTip_Draw(sender As Object, e As DrawToolTipEventArgs) Handles MyClass.Draw
        Using imgTip As Image = My.Resources.ResourceManager.GetObject(e.ToolTipText)
            e.Graphics.DrawImage(imgTip, 0, 0)
        End Using

    End Sub

    Private Sub ImageTip_Popup(sender As Object, e As PopupEventArgs) Handles MyClass.Popup
        Dim strImage As String
        Dim img As Image
        strImage = GetToolTip(e.AssociatedControl)
        ' A name that finds no resource cancels the tip, so no empty box appears.
        If strImage <> "" Then
            img = My.Resources.ResourceManager.GetObject(strImage)
            If Not img Is Nothing Then
                e.ToolTipSize = New Size(img.Width, img.Height)
                ' The image is released right after measuring because Draw loads its own copy.
                img.Dispose()
            Else
                e.Cancel = True
            End If
        End If

    End Sub

End Class
