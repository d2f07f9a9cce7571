Partial Public Class frmDirectGlassItem
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer

    Dim isLoading As Boolean = True
    Public thisItem As New glsLite
    ''' <summary>
    ''' Start as empty arrays, not Nothing, so Length and For Each work before they are filled.
    ''' </summary>
    Private hinges() As mShowerUnit.HingeParam = {}
    Private clamps() As pnlHardwareParam = {}
    Private lastHinge As String = ""
    Private lastGTW As String = ""

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' In Finally so the base form is always disposed, even if disposing the components
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
