''' <summary>
''' A combo box whose list drops down as check boxes. Its Text is the names of the checked items
''' joined by ValueSeparator; with none checked it is empty.
''' </summary>
Partial Public Class CheckCombo
    Inherits System.Windows.Forms.ComboBox

    Private WithEvents popup As ToolStripDropDown
    Private WithEvents list As CheckedListBox
    Private checkedList As New List(Of Object)

    Public Property ValueSeparator As String = ", "
    Public Property CheckOnClick As Boolean

    ''' <summary>
    ''' Raised when the check list closes, after Text has been set from the checked items.
    ''' </summary>
    Public Shadows Event DropDownClosed As EventHandler

    Sub New(ByVal Container As System.ComponentModel.IContainer)
        Me.New()
        Container.Add(Me)
    End Sub
    Sub New()
        MyBase.New()
        InitializeComponent()
        list = New CheckedListBox With {.BorderStyle = BorderStyle.None, .IntegralHeight = False}
        Dim host As New ToolStripControlHost(list) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False}
        popup = New ToolStripDropDown With {.Padding = Padding.Empty, .AutoSize = False}
        popup.Items.Add(host)
    End Sub

    Private Function itemName(item As Object) As String
        If TypeOf item Is CheckComboItem Then Return CType(item, CheckComboItem).Name
        Return GetItemText(item)
    End Function

    Protected Overrides Sub OnDropDown(e As EventArgs)
        MyBase.OnDropDown(e)
        BeginInvoke(New MethodInvoker(AddressOf showList))
    End Sub

    Private Sub showList()
        DroppedDown = False
        list.CheckOnClick = CheckOnClick
        list.Font = Font
        list.Items.Clear()
        For Each item As Object In Items
            list.Items.Add(itemName(item), checkedList.Contains(item))
        Next
        Dim rows As Integer = Math.Max(1, Math.Min(Items.Count, MaxDropDownItems))
        Dim host As ToolStripItem = popup.Items(0)
        host.Size = New Size(Width, rows * list.ItemHeight + 4)
        popup.Size = host.Size
        popup.Show(Me, New Point(0, Height))
        list.Focus()
    End Sub

    Private Sub popup_Closed(sender As Object, e As ToolStripDropDownClosedEventArgs) Handles popup.Closed
        checkedList.Clear()
        For i As Integer = 0 To list.Items.Count - 1
            If list.GetItemChecked(i) AndAlso i < Items.Count Then checkedList.Add(Items(i))
        Next
        Text = String.Join(ValueSeparator, checkedList.Select(Function(x) itemName(x)))
        RaiseEvent DropDownClosed(Me, EventArgs.Empty)
    End Sub

    Protected Overrides Sub OnTextChanged(e As EventArgs)
        ' Clearing the text (as the forms do after refilling Items) clears the checks too.
        If Text = "" Then checkedList.Clear()
        MyBase.OnTextChanged(e)
    End Sub

    Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
        e.DrawBackground()
        If e.Index >= 0 AndAlso e.Index < Items.Count Then
            TextRenderer.DrawText(e.Graphics, itemName(Items(e.Index)), e.Font, e.Bounds, e.ForeColor, TextFormatFlags.Left)
        End If
        e.DrawFocusRectangle()
    End Sub
End Class
