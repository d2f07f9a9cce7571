-- qe_creator: tables (SQL Server). Column order is the order that SELECT * callers index by
-- (enums in mDataSQL.Projects.vb / mDataSQL.Enums.vb).

CREATE TABLE tbl_Control (
    nextID int NOT NULL,
    nextProID int NOT NULL,
    Holidays varchar(max) NOT NULL DEFAULT '',
    Notice varchar(max) NOT NULL DEFAULT '',
    NoticeQEP varchar(max) NOT NULL DEFAULT '',
    BucketVAL_on varchar(1) NOT NULL DEFAULT 'N',
    BucketGP_on varchar(1) NOT NULL DEFAULT 'N',
    BucketTD_on varchar(1) NOT NULL DEFAULT 'N',
    BucketPC_on varchar(1) NOT NULL DEFAULT 'N',
    BucketBLD_on varchar(1) NOT NULL DEFAULT 'N',
    BucketCTD_on varchar(1) NOT NULL DEFAULT 'N'
)
GO

CREATE TABLE tbl_users (
    number int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    user_name varchar(50) NOT NULL UNIQUE,
    full_name varchar(100) NULL,
    role int NOT NULL DEFAULT 0,
    location varchar(50) NULL,
    email varchar(100) NULL,
    account varchar(20) NULL,
    last_login datetime NULL,
    sessionid int NOT NULL DEFAULT 0,
    pcid varchar(100) NOT NULL DEFAULT '',
    passhash varbinary(64) NULL,
    q1_id int NOT NULL DEFAULT 0,
    q1_val varchar(100) NOT NULL DEFAULT '',
    q2_id int NOT NULL DEFAULT 0,
    q2_val varchar(100) NOT NULL DEFAULT '',
    version varchar(30) NOT NULL DEFAULT '',
    reports int NOT NULL DEFAULT 0,
    logiDash int NOT NULL DEFAULT 0,
    tempDash int NOT NULL DEFAULT 0,
    ZeroSales int NOT NULL DEFAULT 0,
    OrderDates int NOT NULL DEFAULT 0,
    UserGlass int NOT NULL DEFAULT 0,
    projects int NOT NULL DEFAULT 0,
    StockGlass int NOT NULL DEFAULT 0,
    BELRATO int NOT NULL DEFAULT 0,
    sfBuild int NOT NULL DEFAULT 0,
    sfTransfer int NOT NULL DEFAULT 0,
    sfShip int NOT NULL DEFAULT 0,
    sfUnship int NOT NULL DEFAULT 0,
    BELRATOProd int NOT NULL DEFAULT 0,
    BELRATOAdmin int NOT NULL DEFAULT 0,
    Deliver int NOT NULL DEFAULT 0,
    Billing int NOT NULL DEFAULT 0
)
GO

CREATE TABLE tbl_customers (
    number int NOT NULL PRIMARY KEY,
    customer varchar(100) NULL,
    company varchar(100) NULL,
    location varchar(50) NULL,
    route varchar(50) NULL,
    itemize varchar(10) NULL,
    contact varchar(100) NULL,
    email varchar(100) NULL,
    framed float NULL,
    semi float NULL,
    heavy float NULL,
    pacific varbinary(max) NULL,
    direct varbinary(max) NULL,
    team varchar(50) NULL,
    hybrid varchar(50) NULL,
    shipping varchar(100) NULL,
    village varchar(50) NULL,
    rtNum varchar(20) NULL,
    terms varchar(50) NULL,
    newAccount int NOT NULL DEFAULT 0,
    surcharge varchar(20) NULL,
    agm varchar(20) NULL,
    euroglide varbinary(max) NULL
)
GO

CREATE TABLE tbl_customer_address (
    customerID int NOT NULL,
    addressID varchar(50) NOT NULL,
    seq int NOT NULL DEFAULT 1,
    address_line1 varchar(100) NULL,
    address_line2 varchar(100) NULL,
    address_line3 varchar(100) NULL,
    address_city varchar(50) NULL,
    address_state varchar(20) NULL,
    address_zip varchar(20) NULL,
    PRIMARY KEY (customerID, addressID)
)
GO

CREATE TABLE tbl_customer_price (
    customer int NOT NULL,
    part varchar(50) NOT NULL,
    price float NULL,
    PRIMARY KEY (customer, part)
)
GO

CREATE TABLE tbl_config (
    id int NOT NULL PRIMARY KEY,
    [file] varbinary(max) NULL,
    [BOM] varbinary(max) NULL,
    [pic] varbinary(max) NULL,
    product varchar(50) NULL,
    status int NOT NULL DEFAULT 0,
    created_by varchar(50) NULL,
    created datetime NULL,
    convertRef varchar(50) NULL,
    last_maintained_by varchar(50) NULL,
    last_maintained datetime NULL,
    location varchar(20) NULL,
    customer varchar(20) NULL,
    po_number varchar(100) NULL,
    builder varchar(100) NULL,
    color varchar(50) NULL,
    glass varchar(50) NULL,
    height varchar(20) NULL,
    norrevo int NOT NULL DEFAULT 0,
    stockdoor int NOT NULL DEFAULT 0,
    fabstockdoor int NOT NULL DEFAULT 0,
    heavy_thin varchar(10) NULL,
    unit_glass varchar(50) NULL,
    fab_nofab varchar(10) NULL,
    sqft_h float NULL,
    sqft_t float NULL,
    lites int NULL,
    drType varchar(50) NULL,
    hingeSide varchar(20) NULL,
    rip varchar(30) NULL,
    vill varchar(50) NULL,
    qty int NOT NULL DEFAULT 0,
    weight float NULL,
    ovRide varchar(50) NULL,
    prodDetail varchar(max) NULL,
    bomPrice float NULL,
    userPrice float NOT NULL DEFAULT 0,
    priceReason varchar(100) NULL,
    cancelReason varchar(255) NULL,
    active varchar(50) NULL,
    holdSubmit varchar(10) NULL,
    order_date datetime NULL,
    order_internal_id varchar(50) NULL,
    order_by varchar(50) NULL,
    qt_so varchar(1) NULL,
    sb_so varchar(1) NULL,
    BuildAt varchar(20) NULL,
    trackingId varchar(50) NULL,
    Leadtime varchar(20) NULL,
    priority varchar(20) NULL,
    addon varchar(20) NULL,
    transfer varchar(20) NULL,
    transfer_date datetime NULL,
    ship_date datetime NULL,
    glassprod datetime NULL,
    branchdel datetime NULL,
    project int NOT NULL DEFAULT 0,
    rma varchar(50) NULL,
    orderNotes varchar(max) NULL,
    open2 varchar(1) NULL,
    shipdays varchar(20) NULL,
    internalNote varchar(max) NULL,
    soNumber varchar(50) NULL,
    cpu varchar(20) NULL,
    unitRt varchar(50) NULL,
    unitRtN varchar(20) NULL,
    prodPrint varchar(30) NULL,
    glasPrint varchar(30) NULL,
    shipFrom varchar(20) NULL,
    ripPrint varchar(30) NULL,
    pcPrint varchar(30) NULL,
    temperAt varchar(20) NULL,
    rmaNote varchar(255) NULL,
    built varchar(30) NULL,
    CustAddrId varchar(50) NULL,
    addressTxt varchar(max) NULL,
    open1 int NOT NULL DEFAULT 0,
    shipped datetime NULL,
    hdwPrint varchar(30) NULL,
    pcStatus varchar(30) NULL,
    pcDeliv varchar(30) NULL,
    pcRetrn varchar(30) NULL,
    terms varchar(50) NULL,
    ripBy varchar(50) NULL,
    ripStatus varchar(30) NULL,
    ripStatusDate datetime NULL,
    pcBy varchar(50) NULL,
    pcStatusDate datetime NULL,
    hdwPrintDate datetime NULL,
    prodPrintDate datetime NULL,
    ripPrintDate datetime NULL,
    statusBy varchar(50) NULL,
    statusDate datetime NULL,
    creditLimit varchar(50) NULL,
    convertedTo varchar(20) NULL,
    validated datetime NULL,
    contractId int NULL
)
GO

CREATE TABLE tbl_attachments (
    id int NOT NULL,
    filename varchar(255) NOT NULL,
    [file] varbinary(max) NULL,
    dateadded varchar(30) NULL,
    PRIMARY KEY (id, filename)
)
GO

CREATE TABLE tbl_glass (
    id int NOT NULL,
    idx int NOT NULL,
    g varbinary(max) NULL,
    c varbinary(max) NULL,
    dxf varbinary(max) NULL,
    dxfName varchar(255) NULL,
    qty float NULL,
    branch varchar(20) NULL,
    color varchar(50) NULL,
    sqft float NULL,
    weight float NULL,
    polish float NULL,
    miter float NULL,
    norrevo int NOT NULL DEFAULT 0,
    width float NULL,
    height float NULL,
    shape varchar(50) NULL,
    process varchar(50) NULL,
    edgework varchar(50) NULL,
    glass varchar(50) NULL,
    PRIMARY KEY (id, idx)
)
GO

CREATE TABLE tbl_BELRATO (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    at varchar(20) NULL,
    br varchar(20) NULL,
    ordStatus int NOT NULL DEFAULT 0,
    status int NOT NULL DEFAULT 0,
    glassid varchar(50) NULL,
    serial int NULL,
    items int NULL,
    item int NULL,
    qty int NULL,
    qtyitem int NULL,
    rush varchar(20) NULL,
    note varchar(255) NULL,
    norrevoNote varchar(255) NULL,
    ordered datetime NULL,
    duedate datetime NULL,
    glass varchar(50) NULL,
    w1 float NULL,
    h1 float NULL,
    h2 float NULL,
    w2 float NULL,
    s1 float NULL,
    s2 float NULL,
    shape varchar(50) NULL,
    process varchar(50) NULL,
    edgework varchar(50) NULL,
    sqft float NULL,
    weight float NULL,
    polish float NULL,
    miter float NULL,
    norrevo int NOT NULL DEFAULT 0,
    color varchar(50) NULL,
    enteredby varchar(50) NULL,
    entereddate datetime NULL,
    statusdate datetime NULL,
    lastevent varchar(50) NULL,
    lastuser varchar(50) NULL,
    rack varchar(50) NULL,
    comment varchar(255) NULL,
    print varchar(10) NULL,
    TID varchar(50) NULL,
    width float NULL,
    height float NULL,
    startedby varchar(50) NULL,
    starteddate datetime NULL
)
GO

CREATE TABLE tbl_BELRATO_Opts (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    time_stamp datetime NOT NULL DEFAULT GETDATE(),
    facility varchar(20) NULL,
    opt varchar(50) NULL,
    value float NULL,
    user_name varchar(50) NULL,
    sqft float NULL,
    pieces int NULL
)
GO

CREATE TABLE tbl_BELRATO_Activity (
    id int NOT NULL PRIMARY KEY,
    Activity varchar(50) NOT NULL
)
GO

CREATE TABLE tbl_scan_log (
    time_stamp datetime NOT NULL DEFAULT GETDATE(),
    serial int NULL,
    item_code varchar(100) NULL,
    event varchar(255) NULL,
    user_name varchar(50) NULL,
    belrato_id int NULL,
    belrato_event varchar(50) NULL,
    belrato_rack varchar(50) NULL
)
GO

CREATE TABLE tbl_trans_log (
    serial int NULL,
    item_code varchar(100) NULL,
    tran_type varchar(1) NULL,
    build_at varchar(20) NULL,
    ship_at varchar(20) NULL,
    nsid varchar(50) NULL,
    ns_name varchar(100) NULL,
    time_stamp datetime NOT NULL DEFAULT GETDATE(),
    qty float NOT NULL DEFAULT 0,
    item_type varchar(1) NULL,
    qty_done float NOT NULL DEFAULT 0,
    location varchar(20) NULL,
    bin varchar(50) NULL,
    user_name varchar(50) NULL,
    due varchar(10) NULL,
    sqft float NULL
)
GO

CREATE TABLE tbl_err_log (
    serial varchar(50) NULL,
    user_name varchar(50) NULL,
    [event] datetime NOT NULL DEFAULT GETDATE(),
    errCode varchar(50) NULL,
    errMessage varchar(250) NULL
)
GO

CREATE TABLE tbl_print_log (
    serial varchar(50) NULL,
    stamp datetime NOT NULL DEFAULT GETDATE(),
    message varchar(255) NULL,
    dept varchar(20) NULL,
    user_name varchar(50) NULL
)
GO

CREATE TABLE tbl_third_party (
    SerialNumber int NOT NULL,
    LineNumber int NOT NULL,
    Vendor varchar(100) NULL,
    VendorPO varchar(50) NULL,
    TrackingID varchar(50) NULL,
    Location varchar(20) NULL,
    CustomerNumber int NULL,
    PartNumber varchar(100) NULL,
    Quantity float NULL,
    PartCost float NULL,
    ListPrice float NULL,
    CustomerCost float NULL,
    DateEntered datetime NULL,
    DateNeeded datetime NULL,
    Comments varchar(100) NULL,
    PRIMARY KEY (SerialNumber, LineNumber)
)
GO

CREATE TABLE tbl_heavy_parts (
    itemid varchar(50) NOT NULL PRIMARY KEY,
    description varchar(255) NULL,
    oldDesc varchar(255) NULL,
    uom varchar(20) NULL,
    price float NULL,
    internalId int NOT NULL DEFAULT 0,
    groupCode varchar(20) NULL,
    colorCode varchar(20) NULL,
    hClass varchar(20) NULL,
    number varchar(20) NULL,
    weight float NULL,
    altUom varchar(20) NULL,
    altUomVal float NULL,
    uom3 varchar(20) NULL,
    uom3Val float NULL,
    wip int NOT NULL DEFAULT 0,
    cost float NULL
)
GO

CREATE TABLE tbl_hinges (
    prefix varchar(50) NOT NULL PRIMARY KEY,
    name varchar(100) NULL,
    type varchar(50) NULL,
    duty varchar(50) NULL,
    face varchar(50) NULL,
    back varchar(50) NULL,
    adjust varchar(50) NULL,
    cutout varchar(50) NULL,
    cutcode varchar(50) NULL,
    alt varchar(50) NULL,
    altcode varchar(50) NULL,
    weight float NULL,
    width float NULL,
    SL varchar(50) NULL,
    BN varchar(50) NULL,
    ORB varchar(50) NULL,
    PN varchar(50) NULL,
    MB varchar(50) NULL,
    BB varchar(50) NULL,
    SB varchar(50) NULL,
    MG varchar(50) NULL
)
GO

CREATE TABLE tbl_atlantic_grid (
    part varchar(50) NOT NULL PRIMARY KEY,
    description varchar(255) NULL,
    price float NULL
)
GO

CREATE TABLE tbl_crossRef (
    item varchar(50) NOT NULL PRIMARY KEY,
    description varchar(255) NULL,
    USH varchar(50) NULL,
    CRL varchar(50) NULL,
    groupCode varchar(20) NULL
)
GO

CREATE TABLE tbl_Bucket_value (
    eta varchar(10) NOT NULL,
    location varchar(10) NOT NULL,
    bucket int NOT NULL DEFAULT 0,
    value int NOT NULL DEFAULT 0,
    PRIMARY KEY (eta, location)
)
GO

CREATE TABLE tbl_Buckets (
    location varchar(10) NOT NULL PRIMARY KEY,
    bucket int NOT NULL DEFAULT 0
)
GO

CREATE TABLE pro_master (
    ProID int NOT NULL PRIMARY KEY,
    customer int NULL,
    proName varchar(100) NULL,
    contact varchar(100) NULL,
    email varchar(100) NULL,
    unitSerial int NULL,
    unitQty int NOT NULL DEFAULT 0,
    qtyDisc float NULL,
    unitDesc varchar(255) NULL,
    buildAt varchar(20) NULL,
    price float NULL,
    deliverto varchar(255) NULL,
    deliveries varchar(50) NULL,
    comment varchar(max) NULL,
    createdBy varchar(50) NULL,
    created datetime NULL,
    maintainedBy varchar(50) NULL,
    maintained datetime NULL,
    status int NOT NULL DEFAULT 0,
    qtyMade int NOT NULL DEFAULT 0,
    expectAward datetime NULL,
    receiveAward datetime NULL,
    expectStart datetime NULL,
    expectComplete datetime NULL,
    actualStart datetime NULL,
    actualComplete datetime NULL,
    lostReason varchar(255) NULL,
    internalCmt varchar(max) NULL,
    colors varchar(100) NULL,
    address varchar(100) NULL,
    city varchar(50) NULL,
    state varchar(20) NULL,
    zip varchar(20) NULL,
    distance float NULL,
    delCharge float NULL,
    minOrder float NULL,
    status2 varchar(50) NULL
)
GO

-- Tables read and written by the data functions added in mDataSQL.Orders.vb.

CREATE TABLE tblContractType (
    id int NOT NULL PRIMARY KEY,
    name varchar(100) NOT NULL
)
GO

CREATE TABLE tblContract (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    customer int NOT NULL,
    type int NOT NULL,
    door float NOT NULL DEFAULT 0,
    opening float NOT NULL DEFAULT 0,
    rtn float NOT NULL DEFAULT 0,
    height float NOT NULL DEFAULT 0,
    color varchar(50) NOT NULL DEFAULT '',
    glass varchar(50) NOT NULL DEFAULT '',
    plus float NOT NULL DEFAULT 0,
    minus float NOT NULL DEFAULT 0,
    price float NOT NULL DEFAULT 0,
    created datetime NOT NULL DEFAULT GETDATE(),
    lastMaint datetime NULL,
    active int NOT NULL DEFAULT 1,
    rangeFrom float NOT NULL DEFAULT 0,
    rangeTo float NOT NULL DEFAULT 0,
    note varchar(max) NULL,
    rip float NOT NULL DEFAULT 0,
    oos float NOT NULL DEFAULT 0,
    createdBy varchar(50) NULL,
    maintBy varchar(50) NULL,
    UNIQUE (customer, type, door, opening, rtn, height, color, glass)
)
GO

CREATE TABLE tbl_help (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    type varchar(50) NOT NULL,
    filename varchar(255) NULL,
    title varchar(255) NOT NULL,
    description varchar(max) NULL,
    keywords varchar(max) NULL,
    category varchar(100) NULL,
    created datetime NOT NULL DEFAULT GETDATE(),
    createdBy varchar(50) NULL
)
GO

CREATE TABLE tbl_POD (
    serial int NOT NULL PRIMARY KEY,
    stamp datetime NOT NULL DEFAULT GETDATE(),
    name varchar(100) NULL,
    manifestID varchar(50) NULL,
    signature varbinary(max) NULL
)
GO

CREATE TABLE tbl_POD_manifest (
    id int IDENTITY(1,1) NOT NULL PRIMARY KEY,
    manifestID varchar(50) NOT NULL,
    notes varchar(max) NULL
)
GO
