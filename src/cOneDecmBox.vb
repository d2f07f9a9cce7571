''' <summary>
''' A single-line text box that starts at "0" in bold and selects all its text on double-click; when
''' it loses focus, it rounds numeric text to one decimal place, or for other text shows an error,
''' resets to "0" and takes focus back.
''' </summary>
Class cOneDecmBox
    Inherits System.Windows.Forms.TextBox
    Sub New(ByVal Container As System.ComponentModel.IContainer)
        ' Chaining to the parameterless constructor keeps the default setup in one place before
        ' the box joins the container.
        Me.New()
        Container.Add(Me)
    End Sub
    Sub New()
        MyBase.New()
        InitializeComponent()
        Text = "0"
        Multiline = False
        ForeColor = Color.Black
        Dim myFont As New Font("Microsoft Sans Serif", 10.2, FontStyle.Bold)
        Font = myFont
    End Sub
    Protected Overrides Sub OnDoubleClick(e As EventArgs)
        MyBase.OnDoubleClick(e)
        SelectAll()
    End Sub
    Protected Overrides Sub OnLeave(e As EventArgs)
        MyBase.OnLeave(e)
        ' Blank becomes zero first so IsNumeric passes and no error appears.
        If Text = "" Then
            Text = "0"
        End If
        If IsNumeric(Text) Then
            ' Math.Round rounds halves to even, so 0.25 becomes 0.2, not 0.3.
            Text = Math.Round(CDbl(dbl(Text)), 1)
        Else
            MsgBox("Entry Not Accepted", MsgBoxStyle.Critical, "Error")
            Text = "0"
            ' BeginInvoke queues the refocus to run after the current Leave processing returns,
            ' rather than changing focus from inside the Leave event.
            BeginInvoke(New System.Windows.Forms.MethodInvoker(Sub()
                                                                  Focus()
                                                                  SelectAll()
                                                              End Sub))
        End If
    End Sub
End Class
