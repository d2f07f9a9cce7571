' Builds batch text with a header line of batch name, today's date, row count and "V7", then the
' count alone, then each row's ROWSTRING; Build stores it in ASCISTRING.
Imports System.Text

Friend Class OptimaFile
    Private nRows As New List(Of RowFile)
    Private nStrings As String
    Public Property Rows As List(Of RowFile)
        Set(value As List(Of RowFile))
            nRows = value
        End Set
        Get
            Return nRows
        End Get
    End Property

    Public Property ASCISTRING As String
        Set(value As String)
            nStrings = value
        End Set
        Get
            Return nStrings
        End Get
    End Property

    Public Sub New()
        ASCISTRING = ""
    End Sub
    Public Sub Build(Batchname As String)
        ASCISTRING = buildingstring(Batchname)
    End Sub
    Private Function buildingstring(ByVal Batchname As String) As String
        Dim buildstring As StringBuilder = New StringBuilder("")

        Dim TotalRow As Integer = Rows.Count
        Dim dateCreated As Date = Today()

        Dim padb As Char = " "c
        ' Insert shifts text rather than overwriting, so later offsets include earlier insertions;
        ' a two-character batch name leaves 30 spaces before the date.
        Dim str As String = New String(padb, 58)
        Dim strBuld As StringBuilder = New StringBuilder(str, 58)


        strBuld = strBuld.Insert(1, Batchname)
        strBuld = strBuld.Insert(33, Format(dateCreated, "ddMMyyyy"))
        strBuld = strBuld.Insert(49, TotalRow)
        strBuld = strBuld.Insert(57, "V7")

        Dim fps As Char = " "c
        ' With 12 rows this line holds six spaces then "12".
        Dim strTotalStringRecord As String = Environment.NewLine + TotalRow.ToString().PadLeft(8, fps)

        'add header
        buildstring = buildstring.Append(strBuld.ToString().Trim())
        buildstring = buildstring.AppendLine(strTotalStringRecord.ToString())
        ' Trimming drops the leading pad space, so the header starts with the batch name.
        Console.WriteLine(buildstring.ToString().Trim())
        'add row
        For Each rowsValue As RowFile In Rows
            buildstring = buildstring.AppendLine(rowsValue.ROWSTRING.ToString().Trim())
        Next
        ' The final Trim removes the last row's trailing line break.
        Return buildstring.ToString().Trim()

    End Function
End Class
