''' <summary>
''' Holds the panels, hardware and third-party items for one order, with plain data classes for each
''' line item.
''' </summary>
Public Class tDirect
    Public panels() As mShowerUnit.glsLite
    Public hardware() As hdwItem
    Public thirdparty() As CSItem

    Public Sub New()
        ' ReDim to -1 gives empty arrays rather than Nothing, so Length is 0 and UBound is -1
        ' before anything is added.
        ReDim panels(-1)
        ReDim hardware(-1)
        ReDim thirdparty(-1)
    End Sub

End Class

Public Class hdwItem
    Public part As String
    Public desc As String
    Public UOM As String
    Public quantity As Double
    Public comment As String
    Public color As String
    Public pccolor As String
End Class

Public Class CSItem
    Public vendor As String
    Public part As String
    Public desc As String
    Public quantity As Double
    Public UOM As String
    Public cost As Single
    Public listPrice As Single
    Public comment As String
End Class
