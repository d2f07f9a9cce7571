''' <summary>
''' Plain data holder for one item's status, serial and three integer identifiers, all set at once
''' by the constructor.
''' </summary>
Public Class reviewItems
    Public status As String
    Public serial As String
    Public Item As Integer
    Public ItemIdx As Integer
    Public itemID As Integer


    ''' <summary>
    ''' Arguments are stored in order without checks, so Nothing strings are kept as given.
    ''' </summary>
    Sub New(ByVal _status As String, ByVal _serial As String, ByVal _item As Integer, ByVal _itemIdx As Integer, ByVal _itemid As Integer)
        status = _status
        serial = _serial
        Item = _item
        ItemIdx = _itemIdx
        itemID = _itemid
    End Sub
End Class
