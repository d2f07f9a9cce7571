Partial Class DimensionBox
   Inherits TextBox

   Private components As System.ComponentModel.IContainer

   'Required by the Windows.Forms Form Designer
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()

   End Sub

End Class
