' Names the column positions of rows read from the SQL database, so that code can index a row as
' row(logiData.shipDate) instead of a bare number. Each enum lists one table's or view's fields in
' order from 0, and a member without a value is one more than the member before it. Several enums
' end with _last, whose value equals the number of fields before it; opt._last, for example, is 8.
Imports System.Data.SqlClient

Partial Module mDataSQL
    ''' <summary>
    ''' The explicit values are 0 and 1, and numbering continues from there: oldDesc is 2 and weight
    ''' is 10.
    ''' </summary>
    Public Enum heavyPart
        itemid = 0
        description = 1
        oldDesc
        uom
        price
        internalId
        groupCode
        colorCode
        hClass
        number
        weight
    End Enum

    ''' <summary>
    ''' There are 20 positions, 0 to 19, with SB last at 19.
    ''' </summary>
    Public Enum hngPart
        part = 0
        name = 1
        type
        duty
        face
        back
        adjust
        cutout
        cutcode
        alt
        altcode
        weight
        width
        SL
        BN
        ORB
        PN
        MB
        BB
        SB
    End Enum

    ''' <summary>
    ''' belratoId, belratoEvent and belratoRack take positions 5 to 7.
    ''' </summary>
    Public Enum log
        time = 0
        serial
        item
        note
        user
        belratoId
        belratoEvent
        belratoRack
    End Enum

    ''' <summary>
    ''' orderDate is 21, so a row indexed with this enum needs 22 columns.
    ''' </summary>
    Public Enum logiData
        serial = 0
        status
        quantity
        product
        custName
        shipRoute
        routeNum
        weight
        trackingID
        rma1
        rma2
        project
        shipDate
        transfer
        transferDate
        print
        buildAt
        shipFrom
        built
        freeInt
        hdwPrint
        orderDate
    End Enum

    ''' <summary>
    ''' _last is 8, equal to the eight fields from id to pcs.
    ''' </summary>
    Public Enum opt
        id = 0
        time
        facililty
        optName
        value
        user
        sqft
        pcs
        _last
    End Enum

    ''' <summary>
    ''' There are three columns: part 0, desc 1, qty 2.
    ''' </summary>
    Public Enum pickLst
        part = 0
        desc
        qty
    End Enum

    ''' <summary>
    ''' _last is 37, one past minOrder 35 and status2 36.
    ''' </summary>
    Public Enum proData
        proId = 0
        customer
        proName
        contact
        email
        serial
        qty
        disc
        desc
        buildAt
        price
        deliverTo
        deliveries
        comment
        createdBy
        created
        maintBy
        mainted
        status
        qtyMade
        expectAward
        receiveAward
        expectStart
        expectComplete
        actualStart
        actualComplete
        lostReason
        InternalCmt
        colors
        address
        city
        state
        zip
        distance
        delCharge
        minOrder
        status2
        _last
    End Enum

    ''' <summary>
    ''' This enum has no explicit start but still begins at 0. Its order differs from proData, so
    ''' serial is 3 here and 5 there, and a row must be read with the enum that matches its source.
    ''' </summary>
    Public Enum proView
        proID
        statusDesc
        qtyMade
        serial
        team
        customer
        proName
        colors
        qty
        discount
        price
        description
        deliverTo
        deliveries
        createdBy
        created
        ActualStart
        ExpectComplete
        ExpectAward
        ActualAward
        ExpectStart
        ActualComplete
        closeReason
        internalCmt
        status1
        Status2
    End Enum

    ''' <summary>
    ''' _last is 43, after width 41 and height 42.
    ''' </summary>
    Public Enum belrato
        id = 0
        at
        br
        OrdStatus
        ItmStatus
        GlassID
        serial
        items
        item
        qty
        qtyitem
        rush
        note
        dfinote
        ordered
        duedate
        glass
        w1
        h1
        h2
        w2
        s1
        s2
        shape
        process
        edgework
        sqft
        weight
        polish
        miter
        norrevo
        color
        startedby
        starteddate
        statusdate
        lastevent
        lastuser
        rack
        comment
        print
        TID
        width
        height
        _last
    End Enum

    ''' <summary>
    ''' Values count from 0: Proceed 0, Hold 1, Cancel 2; in belratoStatus, Review is 0 and Complete 4.
    ''' </summary>
    Public Enum belratoOrdStatus
        Proceed
        Hold
        Cancel
    End Enum

    Public Enum belratoStatus
        Review
        Ordered
        Queued
        Processing
        Complete
    End Enum

    ''' <summary>
    ''' This enum has no _last member; sqft at 15 is the last position, so 16 columns in all.
    ''' </summary>
    Public Enum trn
        serial = 0
        item
        type
        buildAt
        shipAt
        nsid
        nsname
        timestamp
        qty
        itmTyp
        qtyDone
        location
        rack
        user_name
        due
        sqft
    End Enum

End Module
