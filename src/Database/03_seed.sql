-- qe_creator: rows a new database needs.

INSERT INTO tbl_Control (nextID, nextProID, Holidays, Notice, NoticeQEP, BucketVAL_on, BucketGP_on, BucketTD_on, BucketPC_on, BucketBLD_on, BucketCTD_on)
VALUES (100001, 1, '', '', '', 'N', 'N', 'N', 'N', 'N', 'N')
GO

INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (1, 'Cut');
INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (2, 'Seam');
INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (3, 'Polish');
INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (4, 'Miter');
INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (5, 'Waterjet');
INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (6, 'Wash');
INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (7, 'Pre-Temp Inspect');
INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (8, 'Oven');
INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (9, 'NORREVO');
INSERT INTO tbl_BELRATO_Activity (id, Activity) VALUES (10, 'Wrap');
GO

-- Default daily limits per bucket (sales $, glass production T/H, tempering, build, pieces, cut-to-deliver).
INSERT INTO tbl_Buckets (location, bucket) VALUES ('01$', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('03$', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('04$', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('06$', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('07$', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('11T', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('11H', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('16T', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('16H', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('T11', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('H11', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('T16', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('H16', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('01B', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('06B', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('07B', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('01P', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('06P', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('07P', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('C11', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('C16', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('C11T', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('C11H', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('C16T', 100);
INSERT INTO tbl_Buckets (location, bucket) VALUES ('C16H', 100);
GO

-- Administrator (role 1 = UserRole.Admin). passhash = HASHBYTES('SHA2_512', password as varchar),
-- as dbValidLogin compares it. The password is given in README.
INSERT INTO tbl_users (user_name, full_name, role, location, email, account, sessionid, pcid, passhash,
                       q1_id, q1_val, q2_id, q2_val, version, reports, logiDash, tempDash, ZeroSales, OrderDates,
                       UserGlass, projects, StockGlass, BELRATO, sfBuild, sfTransfer, sfShip, sfUnship,
                       BELRATOProd, BELRATOAdmin, Deliver, Billing)
VALUES ('admin', 'Administrator', 1, '01', 'admin@localhost', '', 0, 'setup',
        0xDD81018A99F7A162320FE7BD251627D5A636C1EBB72658E6FC8227C7EF7BF8FBBCAABA1FB0946F377938C5676A711CEF620F35F62A04080A54C09B8A8E4A2171,
        1, 'admin', 1, 'admin', '', 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1, 1)
GO

-- Contract configuration types; id = the value of mContract.contractUnitTypes.
INSERT INTO tblContractType (id, name) VALUES (1, 'Framed Atlantic Stand Alone');
INSERT INTO tblContractType (id, name) VALUES (2, 'Framed Atlantic Door Inline');
INSERT INTO tblContractType (id, name) VALUES (3, 'Semi KO Atlantic Door Inline');
INSERT INTO tblContractType (id, name) VALUES (4, 'Semi CP Atlantic Door Inline');
INSERT INTO tblContractType (id, name) VALUES (5, 'Framed Gulf Stand Alone');
INSERT INTO tblContractType (id, name) VALUES (6, 'Semi 1/4 Gulf Stand Alone T-Bar 24');
INSERT INTO tblContractType (id, name) VALUES (7, 'Framed Atlantic Door Inline Butt Inline');
INSERT INTO tblContractType (id, name) VALUES (8, 'Framed Atlantic Door Inline Butt Return');
INSERT INTO tblContractType (id, name) VALUES (9, 'Framed Atlantic Door Inline Glazed KD');
INSERT INTO tblContractType (id, name) VALUES (10, 'Framed Atlantic Door Inline Butt Return Glazed KD');
INSERT INTO tblContractType (id, name) VALUES (11, 'Hybrid Atlantic Door Inline w/Channel');
INSERT INTO tblContractType (id, name) VALUES (12, 'Hybrid Atlantic Door Inline w/Clamps');
INSERT INTO tblContractType (id, name) VALUES (13, 'Pacific 600 FFP Door Inline w/Channel');
INSERT INTO tblContractType (id, name) VALUES (14, 'Pacific 600 FFP Door Inline w/Clamps');
INSERT INTO tblContractType (id, name) VALUES (15, 'Framed Atlantic Door Notched Inline Panel');
INSERT INTO tblContractType (id, name) VALUES (16, 'Framed Atlantic Door Notched Inline Panel w/Bumper Return Panel');
INSERT INTO tblContractType (id, name) VALUES (17, 'Framed Atlantic Door Butt Inline Panel w/Bumper Return Panel');
INSERT INTO tblContractType (id, name) VALUES (18, 'Framed Atlantic Door Inline Panel Butt Inline Panel w/Bumper Return Panel');
INSERT INTO tblContractType (id, name) VALUES (19, 'Pacific 650 FSP Door Inline w/Channel');
INSERT INTO tblContractType (id, name) VALUES (20, 'Pacific 650 FSP Door Inline w/Clamps');
INSERT INTO tblContractType (id, name) VALUES (21, 'Framed Atlantic Inline Door Inline');
INSERT INTO tblContractType (id, name) VALUES (22, 'Semi KO Atlantic Inline Door Inline');
INSERT INTO tblContractType (id, name) VALUES (23, 'Framed Atlantic Butt Inline Door Butt Inline');
INSERT INTO tblContractType (id, name) VALUES (24, 'Semi KO Atlantic Butt Inline Door Butt Inline');
INSERT INTO tblContractType (id, name) VALUES (25, 'Semi KO Atlantic Door Notched Inline Panel');
INSERT INTO tblContractType (id, name) VALUES (26, 'Semi CP Atlantic Door Notched Inline Panel');
INSERT INTO tblContractType (id, name) VALUES (27, 'Semi KO Atlantic Door Notched Inline Panel w/Bumper Return Panel');
INSERT INTO tblContractType (id, name) VALUES (28, 'Semi CP Atlantic Door Notched Inline Panel w/Bumper Return Panel');
GO
