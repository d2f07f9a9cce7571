' A single-line entry box for a dimension that defaults to "0" and selects all its text on
' double-click. On leaving, it converts the entry to a decimal inch value and passes it through
' RoundUp16. Accepted forms are fractions such as "1 11/16" or "-11/32", whole-dash-sixteenths
' such as "3-5", millimetres such as "50mm", and plain numbers. Anything that still isn't numeric
' after conversion shows an error, resets to "0" and takes focus back.
Partial Class DimensionBox

   Sub New(ByVal Container As System.ComponentModel.IContainer)
      MyClass.New()

      'Required for Windows.Forms Class Composition Designer support
      Container.Add(Me)

   End Sub

   ''' <summary>
   ''' Sets the defaults: the value "0", a single line and a bold 10.2 point font.
   ''' </summary>
   Sub New()

      ' This call is required by the Windows.Forms Form Designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
      MyBase.Text = "0"
      MyBase.Multiline = False
      MyBase.ForeColor = Color.Black
      Dim MyFont As New Font("Microsoft Sans Serif", 10.2, FontStyle.Bold)
      MyBase.Font = MyFont

   End Sub

   Protected Overrides Sub OnDoubleClick(ByVal e As System.EventArgs)
      MyBase.OnDoubleClick(e)
      Me.SelectAll()
   End Sub

   Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
      MyBase.OnLeave(e)
      ' An empty box becomes "0" so that it passes the numeric check below and is not rejected.
      If Me.Text = "" Then Me.Text = "0"
      ' Me.Text is passed ByRef, so VB writes the converted string back into the property when the
      ' call returns.
      Call CheckIfFraction(Me.Text)
      If IsNumeric(Me.Text) Then
         Me.Text = RoundUp16(Me.Text)
      Else
         MsgBox("Entry Not Accepted", MsgBoxStyle.Critical, "Error")
         Me.Text = "0"
         ' BeginInvoke queues the refocus to run after the current focus change has finished, so
         ' the box ends up focused with "0" selected.
         Me.BeginInvoke(New System.Windows.Forms.MethodInvoker(Sub()
                                                                  Me.Focus()
                                                                  Me.SelectAll()
                                                              End Sub))
      End If
   End Sub

   ''' <summary>
   ''' Tests "/" before "-", so a negative fraction is read as a fraction and not as sixteenths. On
   ''' any exception mbox keeps its trimmed text, and OnLeave then rejects it.
   ''' </summary>
   Private Sub CheckIfFraction(ByRef mbox As String)
      ' .5 = 1/2 decimal, 1/4 = 0.25 decimal, 3/4 = 0.75 decimal, 1/8 = 0.125 decimal, 1 11/16 = 27/16 = 1.6875
      ' a negative fraction yields a negative Single result
      Try
         mbox = Trim(mbox)
         Dim FractionNumerator As Integer     '7/16 numerator top number
         Dim FractionDenominator As Integer   '7/16 denominator bottom
         Dim InchNumerator As Integer    'whole inches
         Dim InchDenominator As Integer  'sixteenths
         Dim FractionResult As Single
         Dim FeetPos As Integer
         Dim InchesPos As Integer
         Dim FractionSpace As Integer
         Dim TotalResult As Single
         Dim MMPos As Integer

         '1 11/16 = 27/16 = 1.6875               - x x/x
         '-11/32   = -11/32 = -0.3438             -x/x  or x/x
         FeetPos = CInt(InStr(mbox, "-"))
         InchesPos = CInt(InStr(mbox, "/"))
         FractionSpace = CInt(InStr(mbox, " "))
         MMPos = CInt(InStr(mbox, "mm"))
         If InchesPos > 0 Then
            If FractionSpace > 0 Then
               InchNumerator = CInt(_Left(mbox, FractionSpace))
               ' For "1 11/16" the space is at 2 and the slash at 5, so Mid takes " 11" and the
               ' result is 1 + 11/16 = 1.6875.
               FractionNumerator = CInt(Mid(mbox, FractionSpace, InchesPos - FractionSpace))
               FractionDenominator = CInt(Mid(mbox, InchesPos + 1))
               If mbox.StartsWith("-") Then
                  FractionResult = CSng(InchNumerator - FractionNumerator / FractionDenominator)
               Else
                  FractionResult = CSng(InchNumerator + FractionNumerator / FractionDenominator)
               End If
               mbox = CStr(FractionResult)
            Else
               ' For "-11/32" the slash is at 4, so "-11" is read and the result is -0.34375.
               FractionNumerator = CInt(_Left(mbox, InchesPos - 1))
               FractionDenominator = CInt(Mid(mbox, InchesPos + 1))
               FractionResult = CSng(FractionNumerator / FractionDenominator)
               mbox = CStr(FractionResult)
            End If
         ElseIf FeetPos > 0 Then
            ' For "3-5" the result is 3 + 5/16 = 3.3125.
            InchNumerator = CInt(_Left(mbox, FeetPos - 1))
            InchDenominator = CInt(Mid(mbox, FeetPos + 1))
            TotalResult = CSng(InchNumerator + InchDenominator / 16)
            mbox = CStr(TotalResult)
         ElseIf MMPos > 0 Then
            TotalResult = CSng(_Left(mbox, MMPos - 1))
            ' Converts millimetres to inches, for example 50mm / 25.4 ≈ 1.9685.
            TotalResult = CSng(TotalResult / 25.4)
            mbox = CStr(TotalResult)
         Else
            ' Only plain numbers are rounded here; the converted forms are rounded later by
            ' OnLeave.
            If IsNumeric(mbox) Then mbox = RoundUp16(mbox)
         End If
      Catch ex As Exception
      End Try
   End Sub

End Class
