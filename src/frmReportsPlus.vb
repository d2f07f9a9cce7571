''' <summary>
''' Each label click builds a report title, a comma-separated column list and a two-dimensional
''' string array from an mDataSQL query, then passes all three to mGlobal.ShowReport. Column entries
''' pair a label with a number after an underscore, as in Cust#_50. The activity and inactive
''' reports read the dt1 and dt2 pickers: the query gets dt1's text and an end date from endDt. The
''' other reports call parameterless queries.
''' </summary>
Public Class frmReportsPlus
    ''' <summary>
    ''' Parses dt2's text and adds one day, so a range picked as ending 3/5 reaches the query as
    ''' 3/6. CDate throws if the text is not a date.
    ''' </summary>
    Private Function endDt() As String
        Dim dt As Date = CDate(dt2.Text)
        dt = dt.AddDays(1)
        Return dt.ToShortDateString
    End Function
    ''' <summary>
    ''' The custom "y" specifier gives the year without century or padding, so March 5, 2005 formats
    ''' as 3-5-5. This is used only in the title text.
    ''' </summary>
    Private Function mDT(ByVal dt As DateTimePicker) As String
        Return dt.Value.ToString("M-d-y")
    End Function
    Private Sub mnuContractReview_DoubleClick(sender As Object, e As EventArgs) Handles lblContractReview.Click
        Dim hdr As String
        Dim flds As String
        Dim w(,) As String
        hdr = "Existing Contracts, all Customers"
        flds = "Contract id_60,Cust#_50,Customer_250,Type_50,Description_350,"
        ' The three pieces form one list, so each line but the last must end with a comma.
        flds &= "#Door_60,#Opening_60,#Return_60,#Height_60,Color_100,Glass_100,#Plus_60,#Minus_60,Price_80,"
        flds &= "Created_150,LastMaint_150,Active_60,#From_60,#To_60,note_150,RIP_50,OOS_50"

        w = mDataSQL.dbGetContracts
        Call mGlobal.ShowReport(hdr, flds, w)
    End Sub

    Private Sub mnuContractChanges_Click(sender As Object, e As EventArgs) Handles lblContractChanges.Click
        Dim hdr As String
        Dim flds As String
        Dim w(,) As String
        hdr = "Contract Pricing Changes, all Customers"
        flds = "Date/time_150, Customer_200,Event_650, Changed By_100"
        w = mDataSQL.dbAllCustContractChanges
        Call mGlobal.ShowReport(hdr, flds, w)
    End Sub


    Private Sub lblContractActivity_Click(sender As Object, e As EventArgs) Handles lblContractActivity.Click
        Dim hdr = $"Contract Activity for dates {mDT(dt1)} to {mDT(dt2)}"
        Dim w(,) As String
        Dim flds As String = "Contract id_60, Customer_250, Description_350,#From_60,#To_60,"
        flds &= "#Door_60,#Height_60,#Return_60,Color_100,Glass_100,Sold_40,BOM$_80,Sold$_80"
        ' The start date is passed as the picker's text unchanged, unlike the adjusted end date.
        w = mDataSQL.dbGetContractActivity(dt1.Text, endDt)
        Call mGlobal.ShowReport(hdr, flds, w)
    End Sub

    Private Sub lblContractInactive_Click(sender As Object, e As EventArgs) Handles lblContractInactive.Click
        Dim hdr = $"Inactive Contracts, no orders"
        Dim w(,) As String
        Dim flds As String = "Contract id_60, Customer_250, Description_350,#From_60,#To_60,"
        flds &= "#Door_60,#Height_60,#Return_60,Color_100,Glass_100 "
        ' The query takes the same date range, though the title shows no dates.
        w = mDataSQL.dbGetContractsInactive(dt1.Text, endDt)
        Call mGlobal.ShowReport(hdr, flds, w)
    End Sub
    Private Sub lblCustInfo_Click(sender As Object, e As EventArgs) Handles lblCustInfo.Click
        Dim hdr As String
        Dim flds As String
        Dim w(,) As String
        hdr = "Customer Info Changes, all Customers"
        flds = "date/time_150, Customer_125, event_650, User_100"
        w = mDataSQL.dbAllCustomerChanges
        Call mGlobal.ShowReport(hdr, flds, w)
    End Sub


    Private Sub lblItemPrice_Click(sender As Object, e As EventArgs) Handles lblItemPrice.Click
        Dim hdr As String
        Dim flds As String
        Dim w(,) As String
        hdr = "Existing Customer Pricing, all Customers"
        flds = "Cust#_50, Customer_350,Part_170,Description_350,Net Price_100,UOM_60"
        w = mDataSQL.dbCustPricingReport
        Call mGlobal.ShowReport(hdr, flds, w)
    End Sub

    Private Sub lblItemPriceChange_Click(sender As Object, e As EventArgs) Handles lblItemPriceChange.Click
        Dim hdr As String
        Dim flds As String
        Dim w(,) As String
        hdr = "Pricing Changes, all Customers"
        flds = "Date/time_150, Customer_300,Event_300, Changed By_100"
        w = mDataSQL.dbPricingChangeReport
        Call mGlobal.ShowReport(hdr, flds, w)
    End Sub
End Class
