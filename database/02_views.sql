-- Views the forms read.
CREATE VIEW vwAirports_Cities AS
SELECT a.*, c.CITY_NAME
FROM tblRC_Airports a LEFT JOIN tblRC_Cities c ON c.CODE = a.CITY_CODE
GO
CREATE VIEW vwCities AS
SELECT c.*, n.COUNTRY_NAME
FROM tblRC_Cities c LEFT JOIN tblRC_Countries n ON n.CODE = c.COUNTRY_CODE
GO
CREATE VIEW vwHuyen_Tinh AS
SELECT h.*, t.TenTinh
FROM tblDM_Huyen h LEFT JOIN tblDM_Tinh t ON t.ID = h.TinhID
GO
CREATE VIEW vwCV_Gui AS
SELECT g.*, l.TenLoaiCV, s.TenNhanVien AS NguoiSoan, d.TenNhanVien AS NguoiDuyet
FROM tblCV_Gui g LEFT JOIN tblDM_LoaiCV l ON l.ID = g.LoaiCongVanID
LEFT JOIN tblNS_NhanVien s ON s.MaNhanVien = g.MaNguoiSoan
LEFT JOIN tblNS_NhanVien d ON d.MaNhanVien = g.MaNguoiDuyet
GO
CREATE VIEW vwCV_Nhan AS
SELECT g.*, l.TenLoaiCV, n.TenNhanVien AS NguoiNhan
FROM tblCV_Nhan g LEFT JOIN tblDM_LoaiCV l ON l.ID = g.LoaiCongVanID
LEFT JOIN tblNS_NhanVien n ON n.MaNhanVien = g.MaNguoiNhan
GO
CREATE VIEW vwKhachHang AS
SELECT k.*, n.TenNhom, v.TenNhanVien, t.TenTinh, h.TenHuyen, a.NAME
FROM tblKH_KhachHang k LEFT JOIN tblKH_NhomKH n ON n.MaNhom = k.MaNhomKH AND n.Agent_Code = k.Agent_Code
LEFT JOIN tblNS_NhanVien v ON v.MaNhanVien = k.MaNVPhuTrach
LEFT JOIN tblDM_Tinh t ON t.ID = k.TinhID
LEFT JOIN tblDM_Huyen h ON h.ID = k.HuyenID
LEFT JOIN tblRC_Agents a ON a.CODE = k.Agent_Code
GO
CREATE VIEW vwKhachHangVip AS
SELECT k.*, n.TenNhom, v.TenNhanVien, t.TenTinh, h.TenHuyen, a.NAME
FROM tblKH_FFPInfo k LEFT JOIN tblKH_NhomKH n ON n.MaNhom = k.MaNhomKH AND n.Agent_Code = k.Agent_Code
LEFT JOIN tblNS_NhanVien v ON v.MaNhanVien = k.MaNVPhuTrach
LEFT JOIN tblDM_Tinh t ON t.ID = k.TinhID
LEFT JOIN tblDM_Huyen h ON h.ID = k.HuyenID
LEFT JOIN tblRC_Agents a ON a.CODE = k.Agent_Code
GO
CREATE VIEW vwKhachHangTiemNang AS
SELECT k.*, n.TenNhom, v.TenNhanVien, t.TenTinh, h.TenHuyen, a.NAME
FROM tblKH_KH_TiemNang k LEFT JOIN tblKH_NhomKH n ON n.MaNhom = k.MaNhomKH AND n.Agent_Code = k.Agent_Code
LEFT JOIN tblNS_NhanVien v ON v.MaNhanVien = k.MaNVPhuTrach
LEFT JOIN tblDM_Tinh t ON t.ID = k.TinhID
LEFT JOIN tblDM_Huyen h ON h.ID = k.HuyenID
LEFT JOIN tblRC_Agents a ON a.CODE = k.Agent_Code
GO
CREATE VIEW vwKH_TLHoaHong AS
SELECT r.MaKhachHang, k.TenKhachHang, r.TLQT_NguoiMua, r.TLQT_CongTy, r.TLQN_NguoiMua, r.TLQN_CongTy,
    r.NgayApDung, r.Agent_Code, r.ID
FROM tblKH_TLHoaHong r LEFT JOIN tblKH_KhachHang k ON k.MaKhachHang = r.MaKhachHang
GO
CREATE VIEW vwNhanVien AS
SELECT nv.*, CASE nv.GioiTinh WHEN 1 THEN N'Nam' ELSE N'Nữ' END AS GioiTinhChu,
    p.TenPhong, c.TenChucVu, d.TenTrinhDo, g.TenTonGiao, dt.TenDanToc, t.TenTinh, h.TenHuyen
FROM tblNS_NhanVien nv LEFT JOIN tblNS_PhongBan p ON p.ID = nv.PhongBanID
LEFT JOIN tblNS_ChucVu c ON c.ID = nv.ChucVuID
LEFT JOIN tblDM_TrinhDo d ON d.ID = nv.TrinhDoID
LEFT JOIN tblDM_TonGiao g ON g.ID = nv.TonGiaoID
LEFT JOIN tblDM_DanToc dt ON dt.ID = nv.DanTocID
LEFT JOIN tblDM_Tinh t ON t.ID = nv.TinhID
LEFT JOIN tblDM_Huyen h ON h.ID = nv.HuyenID
GO
CREATE VIEW vwReceipts AS
SELECT d.*, r.ReceiptNbr, r.AgentCode, r.ReceiptDate, r.PayDate, r.Payer, r.Address, r.CustomCode, r.CustomName,
    r.VatCode, r.User_Sale, r.Status_Post
FROM tblRC_ReceiptDetails d INNER JOIN tblRC_Receipts r ON r.ID = d.RECEIPTID
GO
CREATE VIEW VW_CHENHLECH_DLHANGKHONG AS
SELECT a.AGENT_CODE, a.TKT_NO, a.TKT_TYPE, a.CUST_CODE,
    a.ISS_DATE AS A_ISS_DATE, a.ROUTE AS A_ROUTE, a.PAX_NAME AS A_PAX_NAME, a.FARE_CURR AS A_CURR, ISNULL(a.FARE_ROE_BUY, 0) AS A_ROE,
    ISNULL(a.FARE_PROVIDER, 0) AS A_FARE, ISNULL(a.TAX_PROVIDER, 0) AS A_TAX, ISNULL(a.CHARGE_PROVIDER, 0) AS A_CHARGE,
    ISNULL(a.VAT_PROVIDER, 0) AS A_VAT, ISNULL(a.COMM_PROVIDER, 0) AS A_COMM_AMT, ISNULL(a.PENALTY_PROVIDER, 0) AS A_PENALTY,
    ISNULL(a.NET_PROVIDER_VND, 0) AS A_NET_VND,
    b.ISS_DATE AS B_ISS_DATE, b.ROUTE AS B_ROUTE, b.PAX_NAME AS B_PAX_NAME, b.FARE_CURR AS B_CURR, ISNULL(b.FARE_BSR, 0) AS B_ROE,
    ISNULL(b.FARE, 0) AS B_FARE, ISNULL(b.TAX, 0) AS B_TAX, ISNULL(b.CHARGE, 0) AS B_CHARGE, ISNULL(b.VAT, 0) AS B_VAT,
    ISNULL(b.COMM_AMT, 0) AS B_COMM_AMT, ISNULL(b.PENALTY, 0) AS B_PENALTY, ISNULL(b.NET_VND, 0) AS B_NET_VND
FROM tblRC_Auditors a LEFT JOIN tblRC_Auditors_Provider b ON b.TKT_NO = a.TKT_NO AND b.TKT_TYPE = a.TKT_TYPE
GO
CREATE VIEW VW_CHENHLECH_DLHANGKHONG_SALE AS
SELECT a.AGENT_CODE, a.TKT_NO, a.TKT_TYPE, a.CUST_CODE,
    a.ISS_DATE AS A_ISS_DATE, a.ROUTE AS A_ROUTE, a.PAX_NAME AS A_PAX_NAME, a.FARE_CURR AS A_CURR, ISNULL(a.FARE_ROE, 0) AS A_ROE,
    ISNULL(a.FARE, 0) AS A_FARE, ISNULL(a.TAX, 0) AS A_TAX, ISNULL(a.CHARGE, 0) AS A_CHARGE,
    ISNULL(a.VAT, 0) AS A_VAT, ISNULL(a.COMM_CUST, 0) AS A_COMM_AMT, ISNULL(a.PENALTY, 0) AS A_PENALTY,
    ISNULL(a.NET_VND, 0) AS A_NET_VND,
    b.ISS_DATE AS B_ISS_DATE, b.ROUTE AS B_ROUTE, b.PAX_NAME AS B_PAX_NAME, b.FARE_CURR AS B_CURR, ISNULL(b.FARE_BSR, 0) AS B_ROE,
    ISNULL(b.FARE, 0) AS B_FARE, ISNULL(b.TAX, 0) AS B_TAX, ISNULL(b.CHARGE, 0) AS B_CHARGE, ISNULL(b.VAT, 0) AS B_VAT,
    ISNULL(b.COMM_CUST, 0) AS B_COMM_AMT, ISNULL(b.PENALTY, 0) AS B_PENALTY, ISNULL(b.NET_VND, 0) AS B_NET_VND
FROM tblRC_Auditors a LEFT JOIN tblRC_Auditors_Provider b ON b.TKT_NO = a.TKT_NO AND b.TKT_TYPE = a.TKT_TYPE
GO
