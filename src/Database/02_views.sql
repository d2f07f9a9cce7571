-- qe_creator: views. Column order is the order that SELECT * callers index by.

CREATE VIEW view_users AS
SELECT number, user_name, '' AS unused, full_name, role, location, email, account, last_login,
       sessionid, pcid, passhash, q1_id, q1_val, q2_id, q2_val, version, reports, logiDash,
       tempDash, ZeroSales, OrderDates, UserGlass, projects, StockGlass, BELRATO
FROM tbl_users
GO

CREATE VIEW view_UserReport AS
SELECT CASE u.role WHEN 1 THEN 'PRINEMEX Admin' WHEN 2 THEN 'PRINEMEX CSR' WHEN 3 THEN 'PRINEMEX Production'
                   WHEN 4 THEN 'Customer (List)' WHEN 8 THEN 'Customer (Net)' WHEN 11 THEN 'Customer (Quote)'
                   WHEN 99 THEN 'Disabled' ELSE 'undefined' END AS roleDesc,
       u.user_name, u.full_name, u.location, u.account, cu.customer, u.pcid, u.last_login, u.role
FROM tbl_users AS u LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = u.account
GO

CREATE VIEW view_pro_master AS
SELECT p.ProID AS proID,
       CASE p.status WHEN 0 THEN 'Bidding' WHEN 1 THEN 'Awarded' WHEN 2 THEN 'In Progress' WHEN 3 THEN 'Complete'
                     WHEN 5 THEN 'Closed' WHEN 10 THEN 'Closed' ELSE '' END AS statusDesc,
       p.qtyMade, p.unitSerial, cu.team, p.customer, p.proName, p.colors, p.unitQty AS qty,
       p.qtyDisc AS discount, p.price, p.unitDesc AS description, p.deliverto AS deliverTo, p.deliveries,
       p.createdBy, p.created, p.actualStart AS ActualStart, p.expectComplete AS ExpectComplete,
       p.expectAward AS ExpectAward, p.receiveAward AS ActualAward, p.expectStart AS ExpectStart,
       p.actualComplete AS ActualComplete, p.lostReason AS closeReason, p.internalCmt, p.status, p.status2 AS Status2
FROM pro_master AS p LEFT JOIN tbl_customers AS cu ON cu.number = p.customer
GO

CREATE VIEW logi_config AS
SELECT c.id, c.status, c.qty AS quantity, c.product, cu.customer AS custName, c.unitRt AS shipRoute,
       c.unitRtN AS routeNum, c.weight, c.trackingId AS trackingID, COALESCE(c.rma, '0') AS rma1, COALESCE(c.priority, '0') AS rma2,
       c.project, c.ship_date AS shipDate, c.transfer, c.transfer_date AS transferDate, c.prodPrint AS print,
       c.BuildAt AS buildAt, c.shipFrom, c.built, c.open1 AS freeInt, c.hdwPrint, c.order_date AS orderDate
FROM tbl_config AS c LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = c.customer
GO

CREATE VIEW view_config AS
SELECT c.id, c.product, c.status, c.location, c.customer, c.po_number, c.builder, c.created_by, c.created,
       c.last_maintained_by, c.last_maintained, c.color, c.glass, c.height, c.trackingId, c.order_internal_id,
       c.order_by, c.order_date, c.orderNotes, c.ship_date, c.transfer, c.bomPrice, c.userPrice, c.priceReason,
       c.BuildAt, c.holdSubmit, c.open2, c.transfer_date, c.qt_so, c.sb_so, cu.customer AS custName,
       cu.team AS custTeam, c.Leadtime, c.priority, c.addon, c.project, c.shipdays, c.internalNote, c.soNumber,
       cu.itemize, c.norrevo, c.stockdoor, c.fabstockdoor, c.heavy_thin, c.unit_glass, c.fab_nofab, c.sqft_h,
       c.sqft_t, c.glassprod, c.branchdel, c.lites, c.rma, c.drType, c.hingeSide, c.rip, c.vill, c.qty, c.weight,
       c.cpu, cu.route AS custRt, cu.rtNum AS custRtN, c.prodPrint, c.glasPrint, c.shipFrom, c.ripPrint,
       c.pcPrint, c.temperAt, c.rmaNote, c.built, c.cancelReason, c.ovRide, c.CustAddrId, c.prodDetail,
       c.addressTxt, c.convertRef, c.open1, c.terms, c.unitRt, c.unitRtN, c.shipped, c.active, c.hdwPrint,
       c.pcStatus, c.pcDeliv, c.pcRetrn, cu.agm AS AGM,
       c.ripBy, c.ripStatus, c.ripStatusDate, c.pcBy, c.pcStatusDate, c.hdwPrintDate, c.prodPrintDate,
       c.ripPrintDate, c.statusBy, c.statusDate, c.creditLimit, c.convertedTo,
       pod.stamp AS podStamp, pod.name AS podName, pod.manifestID AS podManifest
FROM tbl_config AS c LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = c.customer
     LEFT JOIN tbl_POD AS pod ON pod.serial = c.id
GO

CREATE VIEW view_Orders AS
SELECT c.id, c.created_by, c.product, c.drType, c.color, c.height, c.qt_so, c.sb_so, cu.customer AS Customer,
       c.po_number, c.qty, c.userPrice, c.order_by, c.BuildAt AS buildAt, c.order_date AS ordered, c.transfer,
       c.transfer_date AS TranDate, c.ship_date AS shipdate, c.unitRt AS route, c.glassprod AS glassproddate,
       c.lites, c.shipped, cu.team, c.project, c.status, c.order_date, c.order_internal_id
FROM tbl_config AS c LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = c.customer
WHERE c.status IN (4, 5, 7, 12)
GO

CREATE VIEW view_Quotes AS
SELECT created, created_by, location, product, qty, bomPrice, id, customer
FROM tbl_config
WHERE status = 10
GO

CREATE VIEW view_ConfigReport AS
SELECT created_by,
       CASE status WHEN 1 THEN 'Initiated' WHEN 2 THEN 'Submitted' WHEN 3 THEN 'Cancelled' WHEN 4 THEN 'Ordered'
                   WHEN 5 THEN 'Shipped' WHEN 6 THEN 'Deleted' WHEN 7 THEN 'Delivered' WHEN 8 THEN 'Approve $$'
                   WHEN 9 THEN '$$ Approved' WHEN 10 THEN 'Quoted' WHEN 12 THEN 'Cancelled after Ordered'
                   WHEN 20 THEN 'Converted' ELSE 'undefined' END AS StatusDesc,
       product, qty, id, COALESCE(last_maintained, created) AS [Status Date], order_date
FROM tbl_config
GO

CREATE VIEW view_CustConfigReport AS
SELECT cu.customer, c.created_by,
       CASE c.status WHEN 1 THEN 'Initiated' WHEN 2 THEN 'Submitted' WHEN 3 THEN 'Cancelled' WHEN 4 THEN 'Ordered'
                     WHEN 5 THEN 'Shipped' WHEN 6 THEN 'Deleted' WHEN 7 THEN 'Delivered' WHEN 8 THEN 'Approve $$'
                     WHEN 9 THEN '$$ Approved' WHEN 10 THEN 'Quoted' WHEN 12 THEN 'Cancelled after Ordered'
                     WHEN 20 THEN 'Converted' ELSE 'undefined' END AS StatusDesc,
       c.product, c.id, COALESCE(c.last_maintained, c.created) AS [Status Date], c.order_date, cu.team
FROM tbl_config AS c INNER JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = c.customer
GO

CREATE VIEW view_Order_ETA AS
SELECT c.id, cu.customer, c.product, c.qty, c.location, c.BuildAt, c.trackingId, c.order_date,
       c.ship_date AS shipdate, c.status
FROM tbl_config AS c LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = c.customer
WHERE c.status = 4
GO

CREATE VIEW view_OrderPriceReview AS
SELECT c.id, c.order_date, c.created_by, cu.customer, c.product, c.qty, c.bomPrice, c.userPrice, c.priceReason
FROM tbl_config AS c LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = c.customer
WHERE c.status IN (4, 5, 7) AND c.userPrice <> c.bomPrice
GO

CREATE VIEW view_ProjectDetail AS
SELECT c.id, c.order_date, cu.team, cu.customer, p.proName, c.product, c.qty, c.userPrice * c.qty AS value
FROM tbl_config AS c INNER JOIN pro_master AS p ON p.ProID = c.project
     LEFT JOIN tbl_customers AS cu ON CAST(cu.number AS varchar(20)) = c.customer
WHERE c.project <> 0
GO

CREATE VIEW view_ThirdPartyDetail AS
SELECT DateEntered AS Entered, Vendor, VendorPO, DateNeeded AS Needed, TrackingID AS TrackingId,
       SerialNumber, LineNumber, Location, CustomerNumber, PartNumber, Quantity, PartCost, ListPrice,
       CustomerCost, Comments
FROM tbl_third_party
GO

CREATE VIEW view_ThirdPartySummary AS
SELECT MIN(DateEntered) AS Entered, Vendor, VendorPO, SerialNumber, COUNT(LineNumber) AS Lines,
       SUM(Quantity * PartCost) AS Cost, SUM(Quantity * CustomerCost) AS CustomerCost
FROM tbl_third_party
GROUP BY Vendor, VendorPO, SerialNumber
GO

CREATE VIEW view_TransLog AS
SELECT serial, item_code, tran_type, build_at, ship_at, nsid, ns_name, time_stamp, qty, item_type, qty_done,
       location, bin, user_name, due, sqft,
       CASE WHEN tran_type IN ('A', 'W') THEN qty_done ELSE 0 END AS Built,
       CASE WHEN tran_type = 'T' THEN qty_done ELSE 0 END AS Transfered,
       (SELECT COALESCE(SUM(r.qty_done), 0) FROM tbl_trans_log AS r
        WHERE r.serial = tbl_trans_log.serial AND r.item_code = tbl_trans_log.item_code AND r.tran_type = 'I') AS Received
FROM tbl_trans_log
GO
