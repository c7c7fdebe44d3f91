-- Tables of the back office (one per entity class in 003 and per table the SQL names); run first.
CREATE TABLE tblCV_Gui (
    ID int IDENTITY(1,1) PRIMARY KEY,
    SoCongVan nvarchar(255),
    LoaiCongVanID int,
    NgayGui datetime,
    Noigui nvarchar(255),
    MaNguoiSoan nvarchar(255),
    MaNguoiDuyet nvarchar(255),
    NoiDung nvarchar(4000),
    Ghichu nvarchar(4000),
    Khoa int,
    Agent_Code nvarchar(255),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime
)
GO
CREATE TABLE tblCV_Nhan (
    ID int IDENTITY(1,1) PRIMARY KEY,
    SoCongVan nvarchar(255),
    LoaiCongVanID int,
    NgayNhan datetime,
    NoiGui nvarchar(255),
    MaNguoiNhan nvarchar(255),
    NoiDung nvarchar(4000),
    Ghichu nvarchar(4000),
    Khoa int,
    Agent_Code nvarchar(255),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime
)
GO
CREATE TABLE tblDM_BangCap (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TenBangCap nvarchar(255),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int
)
GO
CREATE TABLE tblDM_DanToc (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int,
    TenDanToc nvarchar(255)
)
GO
CREATE TABLE tblDM_Huyen (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TinhID int,
    TenHuyen nvarchar(255),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int
)
GO
CREATE TABLE tblDM_LoaiCV (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TenLoaiCV nvarchar(255)
)
GO
CREATE TABLE tblDM_LoaiHinhTT (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TenLoaiHinh nvarchar(255),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int
)
GO
CREATE TABLE tblDM_Tinh (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TenTinh nvarchar(255),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int
)
GO
CREATE TABLE tblDM_TonGiao (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TenTonGiao nvarchar(255),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int
)
GO
CREATE TABLE tblDM_TrinhDo (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TenTrinhDo nvarchar(255),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int
)
GO
CREATE TABLE tblHT_BaoCao (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MABAOCAO nvarchar(255),
    TENBAOCAO nvarchar(255),
    TENFILEDLL nvarchar(255),
    MOTA nvarchar(4000)
)
GO
CREATE TABLE tblHT_Icon (
    ID int IDENTITY(1,1) PRIMARY KEY,
    user_name nvarchar(255),
    menu_id nvarchar(255),
    TenIcon nvarchar(255),
    Anh nvarchar(255)
)
GO
CREATE TABLE tblHT_ND_QTSD (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NguoiDungID int,
    NoiDung nvarchar(4000),
    Tu datetime,
    Den datetime
)
GO
CREATE TABLE tblHT_ND_Quyen (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NguoiDungID int,
    NhomQuyenID int
)
GO
CREATE TABLE tblHT_NguoiDung (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Ten nvarchar(255),
    HoTen nvarchar(255),
    MatKhau nvarchar(255),
    MoTa nvarchar(4000),
    TrangThai int,
    MaNhanVien nvarchar(255),
    AgentCode nvarchar(255),
    IsSupervisor int
)
GO
CREATE TABLE tblHT_NhomQuyen (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Ma nvarchar(255),
    Ten nvarchar(255),
    MoTa nvarchar(4000),
    AgentCode nvarchar(255)
)
GO
CREATE TABLE tblHT_Nhom_BaoCao (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NhomQuyenID int,
    BaoCaoID int
)
GO
CREATE TABLE tblHT_Nhom_Quyen (
    ID int IDENTITY(1,1) PRIMARY KEY,
    NhomQuyenID int,
    QuyenID int,
    Xem int DEFAULT 1,
    Them int DEFAULT 1,
    Sua int DEFAULT 1,
    Xoa int DEFAULT 1,
    InAn int DEFAULT 1
)
GO
CREATE TABLE tblHT_Parameter (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    PARA_CODE nvarchar(255),
    PARA_NAME nvarchar(255),
    PARA_VALUE bit DEFAULT 0
)
GO
CREATE TABLE tblHT_Quyen (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Ma nvarchar(255),
    Ten nvarchar(255),
    level_ nvarchar(255),
    visible int,
    type nvarchar(255),
    submn_name nvarchar(255),
    content_e nvarchar(4000),
    icon nvarchar(255),
    hint_v nvarchar(4000),
    hint_e nvarchar(4000)
)
GO
CREATE TABLE tblHT_Version (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Version int,
    Createdate datetime,
    Filename nvarchar(255),
    FTPServer nvarchar(255),
    FTPUser nvarchar(255),
    FTPPassword nvarchar(255),
    FTPUpdatePath nvarchar(255)
)
GO
CREATE TABLE tblKH_FFPInfo (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MaNhomKH nvarchar(255),
    MaKhachHang nvarchar(255),
    TenKhachHang nvarchar(255),
    TenGiaoDich nvarchar(255),
    NgaySinh datetime,
    DiaChi nvarchar(255),
    MaSoThue nvarchar(255),
    DienThoaiCQ nvarchar(255),
    DienThoaiNR nvarchar(255),
    SoFax nvarchar(255),
    Email nvarchar(255),
    WebSite nvarchar(255),
    NguoiDaiDien nvarchar(255),
    SoDienThoaiNDD nvarchar(255),
    SoTaiKhoan nvarchar(255),
    NganHang nvarchar(255),
    MaNVPhuTrach nvarchar(255),
    TinhID int,
    HuyenID int,
    Agent_Code nvarchar(255),
    MaNhomCha nvarchar(255),
    NhaCC int,
    GhiChu nvarchar(4000),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int,
    InHoaHong int
)
GO
CREATE TABLE tblKH_FFPInfo_Auditors (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    TKT_NO nvarchar(255),
    TKT_TYPE nvarchar(255),
    FFPCODE nvarchar(255)
)
GO
CREATE TABLE tblKH_FFP_CardDetail (
    AgentCode nvarchar(255),
    FFBCode nvarchar(255),
    ProCode nvarchar(255),
    AirlineCardNumber nvarchar(255)
)
GO
CREATE TABLE tblKH_HHVeQT_Daily (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MaNhaCC nvarchar(255),
    NgayApDung datetime,
    PTHoaHong decimal(18,4)
)
GO
CREATE TABLE tblKH_HoaHongVeQT (
    AgentCode nvarchar(255),
    MaKhachHang nvarchar(255),
    MaNhaCC nvarchar(255),
    TenNhaCC nvarchar(255),
    HoaHongVeQT decimal(18,4)
)
GO
CREATE TABLE tblKH_HopDong (
    ID int IDENTITY(1,1) PRIMARY KEY,
    SoHopDong nvarchar(255),
    Agent_Code nvarchar(255),
    MaKhachHang nvarchar(255),
    NgayKy datetime,
    NgayHetHan datetime,
    MaNhanVien nvarchar(255),
    GiatriHD decimal(18,2),
    DaiDienDT nvarchar(255),
    ChucVu nvarchar(255),
    NoiDungHD nvarchar(4000),
    Ghichu nvarchar(4000),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime
)
GO
CREATE TABLE tblKH_KH_TiemNang (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MaNhomKH nvarchar(255),
    MaKhachHang nvarchar(255),
    TenKhachHang nvarchar(255),
    TenGiaoDich nvarchar(255),
    NgaySinh datetime,
    DiaChi nvarchar(255),
    MaSoThue nvarchar(255),
    DienThoaiCQ nvarchar(255),
    DienThoaiNR nvarchar(255),
    SoFax nvarchar(255),
    Email nvarchar(255),
    WebSite nvarchar(255),
    SoTaiKhoan nvarchar(255),
    NganHang nvarchar(255),
    MaNVPhuTrach nvarchar(255),
    NguoiDaiDien nvarchar(255),
    SoDienThoaiNDD nvarchar(255),
    Agent_Code nvarchar(255),
    MaNhomCha nvarchar(255),
    GhiChu nvarchar(4000),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TinhID int,
    HuyenID int,
    NhaCC int,
    TTSuDung int,
    InHoaHong int
)
GO
CREATE TABLE tblKH_KhachHang (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MaNhomKH nvarchar(255),
    MaKhachHang nvarchar(255),
    TenKhachHang nvarchar(255),
    TenGiaoDich nvarchar(255),
    NgaySinh datetime,
    DiaChi nvarchar(255),
    MaSoThue nvarchar(255),
    DienThoaiCQ nvarchar(255),
    DienThoaiNR nvarchar(255),
    SoFax nvarchar(255),
    Email nvarchar(255),
    WebSite nvarchar(255),
    NguoiDaiDien nvarchar(255),
    SoDienThoaiNDD nvarchar(255),
    SoTaiKhoan nvarchar(255),
    NganHang nvarchar(255),
    MaNVPhuTrach nvarchar(255),
    Agent_Code nvarchar(255),
    MaNhomCha nvarchar(255),
    GhiChu nvarchar(4000),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TinhID int,
    HuyenID int,
    NhaCC int,
    TTSuDung int,
    InHoaHong int
)
GO
CREATE TABLE tblKH_NhomKH (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MaNhom nvarchar(255),
    TenNhom nvarchar(255),
    Agent_Code nvarchar(255),
    Ghichu nvarchar(4000),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime
)
GO
CREATE TABLE tblKH_PhiDichVu (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MaNhaCC nvarchar(255),
    MaKhachHang nvarchar(255),
    NgayApDung datetime,
    PhanTramQT decimal(18,4),
    SoTienQT decimal(18,2),
    PhanTramQN decimal(18,4),
    SoTienQN decimal(18,2)
)
GO
CREATE TABLE tblKH_TLHoaHong (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Agent_Code nvarchar(255),
    MaKhachHang nvarchar(255),
    NgayApDung datetime,
    TLQT_NguoiMua decimal(18,4),
    TLQT_CongTy decimal(18,4),
    TLQN_NguoiMua decimal(18,4),
    TLQN_CongTy decimal(18,4)
)
GO
CREATE TABLE tblKT_BALANCES (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    TO_DATE datetime,
    MA_TK nvarchar(255),
    MA_DT nvarchar(255),
    CURR nvarchar(255),
    DU_DK decimal(18,2),
    DUNT_DK decimal(18,2),
    PSNO decimal(18,2),
    PSNONT decimal(18,2),
    PSCO decimal(18,2),
    PSCONT decimal(18,2),
    LKPSNO decimal(18,2),
    LKPSNONT decimal(18,2),
    LKPSCO decimal(18,2),
    LKPSCONT decimal(18,2),
    DU_CK decimal(18,2),
    DUNT_CK decimal(18,2)
)
GO
CREATE TABLE tblKT_DuDK (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    NAM int,
    MA_TK nvarchar(255),
    TEN_TK nvarchar(255),
    MA_TT nvarchar(255),
    DUDK_NT decimal(18,2),
    DUDK decimal(18,2),
    NGUOINHAP nvarchar(255),
    NGAYNHAP datetime,
    NGUOISUA nvarchar(255),
    NGAYSUA datetime
)
GO
CREATE TABLE tblKT_DuDK_DT (
    ID int IDENTITY(1,1) PRIMARY KEY,
    DuDK_ID int,
    Ma_DT nvarchar(255),
    Ten_DT nvarchar(255),
    DuDK_NT decimal(18,2),
    DuDK decimal(18,2)
)
GO
CREATE TABLE tblKT_HEADERS (
    ID int IDENTITY(1,1) PRIMARY KEY,
    INVMONTH_ID int,
    AGT_CODE nvarchar(255),
    MATHANG nvarchar(255),
    LOAICT nvarchar(255),
    SOCT nvarchar(255),
    KEM_CTGOC nvarchar(255),
    NGAYCT datetime,
    SOCTGS nvarchar(255),
    NGAYCTGS datetime,
    MADT nvarchar(255),
    HOTEN nvarchar(255),
    DIACHI nvarchar(255),
    HOPDONG nvarchar(255),
    SOTIEN_NT decimal(18,2),
    LOAITIEN nvarchar(255),
    TYGIA decimal(18,4),
    SOTIEN_VND decimal(18,2),
    DIENGIAI nvarchar(4000),
    STA_POST nvarchar(255),
    NGUOINHAP nvarchar(255),
    NGAYNHAP datetime,
    NGUOISUA nvarchar(255),
    NGAYSUA datetime
)
GO
CREATE TABLE tblKT_InterFaces (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    NHACC nvarchar(255),
    MADT nvarchar(255),
    NGAYCT datetime,
    LOAICT nvarchar(255),
    SOTIEN decimal(18,2),
    STA_POST nvarchar(255)
)
GO
CREATE TABLE tblKT_InvDay (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    INV_DATE datetime
)
GO
CREATE TABLE tblKT_InvMonth (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AgentCode nvarchar(255),
    Nam int,
    ThangCT int,
    KhoaSo int
)
GO
CREATE TABLE tblKT_InvWeek (
    ID int IDENTITY(1,1) PRIMARY KEY,
    FROM_DATE datetime,
    TO_DATE datetime
)
GO
CREATE TABLE tblKT_KC_Para (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Agent_Code nvarchar(255),
    LoaiKC nvarchar(255),
    TenLoaiKC nvarchar(255),
    CongThuc nvarchar(4000),
    Am_TKN nvarchar(255),
    Am_TKC nvarchar(255),
    Duong_TKN nvarchar(255),
    Duong_TKC nvarchar(255),
    Prefix nvarchar(255)
)
GO
CREATE TABLE tblKT_KC_Para_Detail (
    ID int IDENTITY(1,1) PRIMARY KEY,
    LoaiKC nvarchar(255),
    TaiKhoan nvarchar(255),
    NoCo1 nvarchar(255),
    NoCo2 nvarchar(255),
    Agent_Code nvarchar(255)
)
GO
CREATE TABLE tblKT_LINES (
    ID int IDENTITY(1,1) PRIMARY KEY,
    GLHEADER_ID int,
    TK_NO nvarchar(255),
    TK_CO nvarchar(255),
    SOTIEN_NT decimal(18,2),
    SOTIEN_VND decimal(18,2),
    DIENGIAI nvarchar(4000),
    MADT_NO nvarchar(255),
    MADT_CO nvarchar(255)
)
GO
CREATE TABLE tblKT_LoaiCT (
    AgentCode nvarchar(255),
    MaLoaiCT nvarchar(255),
    TenLoaiCT nvarchar(255),
    dtno nvarchar(255),
    dtco nvarchar(255),
    tkno nvarchar(255),
    tkco nvarchar(255)
)
GO
CREATE TABLE tblKT_TaiKhoan (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MA_TK nvarchar(255),
    TEN_TK nvarchar(255),
    BAC_TK int,
    TK_ME nvarchar(255),
    TK_NGOAITE nvarchar(255),
    TK_CONGNO nvarchar(255),
    TK_SOCAI nvarchar(255),
    NGAYNHAP datetime,
    TK_THUCHI nvarchar(255),
    TK_GIATHANH nvarchar(255),
    NGUOINHAP nvarchar(255),
    NGUOISUA nvarchar(255),
    NGAYSUA datetime
)
GO
CREATE TABLE tblNS_BCCongViec (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AgentCode nvarchar(255),
    NgayLap datetime,
    NguoiLap nvarchar(255),
    CongViec nvarchar(4000),
    ThoiGianTH nvarchar(4000),
    KetQua nvarchar(4000),
    NguoNhan1 nvarchar(255),
    NguoiNhan2 nvarchar(255),
    Status_Post nvarchar(255)
)
GO
CREATE TABLE tblNS_ChucVu (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TenChucVu nvarchar(255),
    PhuCap decimal(18,4),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int
)
GO
CREATE TABLE tblNS_NV_Bang (
    ID int IDENTITY(1,1) PRIMARY KEY,
    BangID int,
    MaNhanVien nvarchar(255),
    NgayHetHan datetime
)
GO
CREATE TABLE tblNS_NhanVien (
    ID int IDENTITY(1,1) PRIMARY KEY,
    MaNhanVien nvarchar(255),
    TenNhanVien nvarchar(255),
    GioiTinh int,
    NgaySinh datetime,
    SoCMND nvarchar(255),
    Anh varbinary(max),
    NgayVaoCongTy datetime,
    HoKhauTT nvarchar(255),
    DiaChi nvarchar(255),
    DienThoaiNR nvarchar(255),
    DienThoaiDD nvarchar(255),
    Email nvarchar(255),
    YMnick nvarchar(255),
    SoTaiKhoan nvarchar(255),
    NganHang nvarchar(255),
    PhongBanID int,
    ChucVuID int,
    TonGiaoID int,
    DanTocID int,
    TrinhDoID int,
    TinhID int,
    HuyenID int,
    DoanVien int,
    DangVien int,
    Agent_Code nvarchar(255),
    GhiChu nvarchar(4000),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int
)
GO
CREATE TABLE tblNS_PhongBan (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TenPhong nvarchar(255),
    NguoiNhap nvarchar(255),
    NgayNhap datetime,
    NguoiSua nvarchar(255),
    NgaySua datetime,
    TTSuDung int
)
GO
CREATE TABLE tblRC_Agents (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CODE nvarchar(255),
    NAME nvarchar(255),
    ADDRESS nvarchar(255),
    TEL nvarchar(255),
    FAX nvarchar(255),
    WEBSITE nvarchar(255),
    EMAIL nvarchar(255),
    MASOTHUE nvarchar(255),
    LOGO varbinary(max),
    CHIEFACCOUNTANT nvarchar(255),
    DIRECTOR nvarchar(255),
    ACCOUNTINGWRITER nvarchar(255),
    ACCOUNT nvarchar(255),
    ACCOUNT_USD nvarchar(255),
    CHUTAIKHOAN nvarchar(255),
    BANK nvarchar(255),
    BANK_ADDRESS nvarchar(255),
    BRANCH nvarchar(255),
    CITY nvarchar(255),
    SUPERIOR_NAME nvarchar(255),
    SUPERIOR_VATCODE nvarchar(255),
    PRT_CODE nvarchar(255),
    AGE_TYPE nvarchar(255),
    IATA_CODE nvarchar(255),
    CITY_CODE nvarchar(255),
    FUNCTIONS nvarchar(4000),
    REMARK nvarchar(4000),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Airports (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CODE nvarchar(255),
    AIRPORT_NAME nvarchar(255),
    CITY_CODE nvarchar(255),
    QTQN nvarchar(255),
    KHU_VUC_VN nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Auditors (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    CUST_CODE nvarchar(255),
    TKT_NO nvarchar(255),
    TKT_TYPE nvarchar(255),
    TKT_CONJ nvarchar(255),
    TICKETFACE nvarchar(4000),
    PAX_NAME nvarchar(4000),
    ROUTE nvarchar(4000),
    FARE_CAL nvarchar(4000),
    ISS_DATE datetime,
    FARE_CURR nvarchar(255),
    FARE_ROE decimal(18,4),
    FARE_ROE_BUY decimal(18,4),
    FARE decimal(18,2),
    FARE_PROVIDER decimal(18,2),
    CHA_CURR nvarchar(255),
    CHA_ROE decimal(18,4),
    CHA_ROE_BUY decimal(18,4),
    CHARGE decimal(18,2),
    CHARGE_PROVIDER decimal(18,2),
    TAX_CURR nvarchar(255),
    TAX_ROE decimal(18,4),
    TAX_ROE_BUY decimal(18,4),
    TAX decimal(18,2),
    TAX_PROVIDER decimal(18,2),
    VAT_CURR nvarchar(255),
    VAT_ROE decimal(18,4),
    VAT_ROE_BUY decimal(18,4),
    VAT decimal(18,2),
    VAT_PROVIDER decimal(18,2),
    COMM_PCT decimal(18,4),
    COMM_CUST decimal(18,2),
    COMM_PROVIDER decimal(18,2),
    NET_VND decimal(18,2),
    NET_PROVIDER_VND decimal(18,2),
    NET_CUSTOMER_VND decimal(18,2),
    REMARK nvarchar(4000),
    PENALTY decimal(18,2),
    PENALTY_PROVIDER decimal(18,2),
    PENALTY_CURR nvarchar(255),
    PENALTY_ROE decimal(18,4),
    PENALTY_ROE_BUY decimal(18,4),
    RECEIPT_ID bigint,
    RECEIPT_NBR nvarchar(255),
    PROVIDER_CODE nvarchar(255),
    INV_WEEK_ID bigint,
    STAFF_CODE nvarchar(255),
    STA_CHK nvarchar(255),
    STA_POST nvarchar(255),
    STA_PAY nvarchar(255),
    USER_POST nvarchar(255),
    DATE_POST datetime
)
GO
CREATE TABLE tblRC_Auditors_Provider (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TKT_NO nvarchar(255),
    TKT_TYPE nvarchar(255),
    ISS_AGENT3 nvarchar(255),
    ISS_DATE datetime,
    FLIGHT_DATE datetime,
    ROUTE nvarchar(4000),
    PAX_NAME nvarchar(4000),
    IN_CLASS nvarchar(255),
    PAX_TYPE nvarchar(255),
    COUPON nvarchar(255),
    TOUR_CODE nvarchar(255),
    FAREBASIS nvarchar(255),
    FARE decimal(18,2),
    FARE_CURR nvarchar(255),
    FARE_BSR decimal(18,4),
    COMM_AMT decimal(18,2),
    COMM_CUST decimal(18,2),
    VAT decimal(18,2),
    VAT_CURR nvarchar(255),
    VAT_BSR decimal(18,4),
    TAX decimal(18,2),
    TAX_CURR nvarchar(255),
    TAX_BSR decimal(18,4),
    CHARGE decimal(18,2),
    CHA_CURR nvarchar(255),
    CHARGE_BSR decimal(18,4),
    PENALTY decimal(18,2),
    PENALTY_CURR nvarchar(255),
    PENALTY_BSR decimal(18,4),
    NET_VND decimal(18,2),
    ISS_AGENT8 nvarchar(255),
    CUST_CODE nvarchar(255),
    CUST_NAME nvarchar(255),
    PROV_CODE nvarchar(255),
    PROV_NAME nvarchar(255),
    SALER nvarchar(255),
    REMARK nvarchar(4000),
    STA_CHECK int
)
GO
CREATE TABLE tblRC_AutoGab (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TICKETNO nvarchar(255),
    TICKETTYPE nvarchar(255),
    FACE nvarchar(4000),
    STATUS int
)
GO
CREATE TABLE tblRC_Carriers (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CODE nvarchar(255),
    CODE_3 nvarchar(255),
    CARRIER_NAME nvarchar(255),
    COUT_CODE nvarchar(255),
    BANK_1 nvarchar(255),
    NOTE nvarchar(4000),
    ADDRESS_1 nvarchar(255),
    ADDRESS_2 nvarchar(255),
    BANK_2 nvarchar(255),
    SO_HD nvarchar(255),
    ACCOUNT_NUMBER nvarchar(255),
    NAME_ACCOUNT nvarchar(255),
    ICH_CODE nvarchar(255),
    ICH_CURR nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Cities (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CODE nvarchar(255),
    CITY_NAME nvarchar(255),
    LOCAL_TIME int,
    IATA_AREA nvarchar(255),
    COUNTRY_CODE nvarchar(255),
    AREA nvarchar(255),
    AREA_IN nvarchar(255),
    AREA_OUT nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Countries (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CODE nvarchar(255),
    COUNTRY_NAME nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Currencies (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CODE nvarchar(255),
    MEANING nvarchar(255),
    CODE_NUMBER nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_DeNghiHoan (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    SODN nvarchar(255),
    NGUOIDN nvarchar(255),
    TICKET_NO nvarchar(255),
    PAXNAME nvarchar(255),
    CUSTOMER nvarchar(255),
    OLD_ROUTE nvarchar(255),
    OLD_FARE decimal(18,2),
    OLD_VAT decimal(18,2),
    OLD_TAX decimal(18,2),
    OLD_COMM decimal(18,2),
    OLD_NET decimal(18,2),
    REF_ROUTE nvarchar(255),
    REF_FARE decimal(18,2),
    REF_VAT decimal(18,2),
    REF_TAX decimal(18,2),
    REF_COMM decimal(18,2),
    REF_NET decimal(18,2),
    CHARGE decimal(18,2),
    ROC decimal(18,4),
    NET_VND decimal(18,2),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime
)
GO
CREATE TABLE tblRC_IATACode (
    ID int IDENTITY(1,1) PRIMARY KEY,
    CODE nvarchar(255),
    IATA_NAME nvarchar(255),
    PRT_CODE nvarchar(255),
    TYPE nvarchar(255),
    IATA_CODE nvarchar(255),
    STATUS nvarchar(255),
    DV_TYPE nvarchar(255),
    COUNTRY_CODE nvarchar(255),
    VNCODE nvarchar(255),
    IATA_LDATE datetime,
    IATA_CDATE datetime,
    SOBC int,
    CITY_CODE nvarchar(255),
    LOC_CURR nvarchar(255),
    GR_BC nvarchar(255),
    IATA_TT nvarchar(255),
    NAME_TT nvarchar(255),
    ZZ nvarchar(255),
    KV_NAME nvarchar(255),
    KV_STATUS nvarchar(255),
    IATA_DO nvarchar(255),
    GAB nvarchar(255),
    TCN nvarchar(255),
    F_DATE datetime,
    T_DATE datetime,
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Inv_Boff (
    ID int IDENTITY(1,1) PRIMARY KEY,
    INV_ID int,
    CODE_AGENT nvarchar(255),
    INV_DATE datetime,
    STA_POST nvarchar(255),
    DATE_POST datetime,
    USER_POST nvarchar(255),
    STA_POST_REF nvarchar(255),
    USER_CHOT_HOAN nvarchar(255),
    NGAY_CHOT_HOAN datetime,
    STA_POST_FO nvarchar(255),
    DATE_POST_FO datetime,
    USER_POST_FO nvarchar(255),
    STATUS_AGT nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Invoices (
    ID int IDENTITY(1,1) PRIMARY KEY,
    INV_NBR nvarchar(255),
    FROM_DATE datetime,
    TO_DATE datetime,
    RPT_DATE datetime,
    STA_POST nvarchar(255),
    STA_POST_DATE datetime,
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_NetComm (
    ID int IDENTITY(1,1) PRIMARY KEY,
    ORI_POINT nvarchar(255),
    DES_POINT nvarchar(255),
    IN_CLASS nvarchar(255),
    PAX_TYPE nvarchar(255),
    APPLY_DATE datetime,
    ADL decimal(18,4),
    CHD decimal(18,4),
    INF decimal(18,4),
    NET_ADL decimal(18,2),
    NET_CHD decimal(18,2),
    NET_INF decimal(18,2),
    COMM_TYPE nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_PaymentDetails (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TKT_NO nvarchar(255),
    CURR_ID int,
    AMOUNT decimal(18,2),
    REMARK nvarchar(4000),
    AGT_ADT_ID int,
    PAY_DOC_CODE nvarchar(255),
    PAYMENT_ID int,
    TKT_TYPE nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Payments (
    ID int IDENTITY(1,1) PRIMARY KEY,
    GLHEADER_ID bigint,
    ADT_ID bigint,
    TICKET_NO nvarchar(255),
    PAY_DATE datetime,
    NET_VND decimal(18,2),
    PAY_VND decimal(18,2),
    REMARK nvarchar(4000),
    STA_PAY nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_ReceiptDetails (
    ID int IDENTITY(1,1) PRIMARY KEY,
    RECEIPTID bigint,
    TICKETGROUP nvarchar(255),
    TICKETCONJ nvarchar(255),
    QUANTITY int,
    TICKETFACE nvarchar(4000),
    ROUTE nvarchar(4000),
    PROVIDER_CODE nvarchar(255),
    PROVIDER_NAME nvarchar(255),
    PASSENGER nvarchar(4000),
    DATEISSUE datetime,
    SERVICETYPE nvarchar(255),
    FAREBASIS nvarchar(255),
    ROF decimal(18,4),
    ROF_BUY decimal(18,4),
    FARECURRENCY_CODE nvarchar(255),
    FARE decimal(18,2),
    FARE_CUSTOMER decimal(18,2),
    FARE_PROVIDER decimal(18,2),
    TAXCURRENCY_CODE nvarchar(255),
    ROT decimal(18,4),
    ROT_BUY decimal(18,4),
    TAX decimal(18,2),
    TAX_PROVIDER decimal(18,2),
    TAX_CUSTOMER decimal(18,2),
    VAT decimal(18,2),
    VAT_PROVIDER decimal(18,2),
    ROP decimal(18,4),
    ROP_BUY decimal(18,4),
    PENALTYCURRENCY_CODE nvarchar(255),
    PENALTY decimal(18,2),
    PENALTY_PROVIDER decimal(18,2),
    ROC decimal(18,4),
    ROC_BUY decimal(18,4),
    CHARGECURRENCY_CODE nvarchar(255),
    CHARGE decimal(18,2),
    CHARGE_PROVIDER decimal(18,2),
    COMM decimal(18,4),
    COMM_AMT decimal(18,2),
    COMM_AMT_CUSTOMER decimal(18,2),
    COMM_AMT_PROVIDER decimal(18,2),
    WEIGHT decimal(18,2),
    REMARKS nvarchar(4000),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_ReceiptPayments (
    ID int IDENTITY(1,1) PRIMARY KEY,
    RECEIPTID int,
    FOP nvarchar(255),
    CURR_CODE nvarchar(255),
    AMOUNT decimal(18,2),
    AMOUNT_CUSTOMER decimal(18,2),
    AMOUNT_PROVIDER decimal(18,2),
    ROE decimal(18,4),
    DOCNO nvarchar(255),
    REMARKS nvarchar(4000)
)
GO
CREATE TABLE tblRC_Receipts (
    ID int IDENTITY(1,1) PRIMARY KEY,
    ReceiptNbr nvarchar(255),
    AgentCode nvarchar(255),
    ReceiptDate datetime,
    PayDate datetime,
    ServiceType nvarchar(255),
    Payer nvarchar(255),
    ID_Num nvarchar(255),
    Date_ID datetime,
    Address nvarchar(255),
    CustomCode nvarchar(255),
    CustomName nvarchar(255),
    VatCode nvarchar(255),
    Remarks nvarchar(4000),
    User_Sale nvarchar(255),
    Status_Post nvarchar(255),
    Date_Post datetime,
    User_Post nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Roe_7Days (
    ID int IDENTITY(1,1) PRIMARY KEY,
    FROMDATE datetime,
    VNDRATE decimal(18,4),
    CURR_CODE nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblRC_Roe_7Days_Buy (
    ID int IDENTITY(1,1) PRIMARY KEY,
    FROMDATE datetime,
    VNDRATE decimal(18,4),
    CURR_CODE nvarchar(255),
    PRO_CODE nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblSQ_ReceiptNbr (
    ID int,
    ReceiptNbr nvarchar(255),
    ReceiptYear int,
    Agent_Code nvarchar(255)
)
GO
CREATE TABLE tblSQ_SequenceNumber (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Agent_Code nvarchar(255),
    SeqYear int,
    Prefix nvarchar(255),
    SeqNumber int
)
GO
CREATE TABLE tblTC_BangGia (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    MABIEUGIA nvarchar(255),
    MASOKIEMSOAT nvarchar(255),
    TUNGAY datetime,
    DENNGAY datetime,
    LOAITIEN nvarchar(255),
    HOAHONG nvarchar(255),
    DIEUKIENKHAC nvarchar(4000)
)
GO
CREATE TABLE tblTC_BangGiaChiTiet (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    HEADER_ID bigint,
    ROUTE_CODE nvarchar(255),
    ROUTE nvarchar(4000),
    RT nvarchar(255),
    FAREBASIC nvarchar(255),
    FARE decimal(18,2),
    FARE_CLASS nvarchar(255),
    OAL nvarchar(255),
    A nvarchar(255),
    GHICHU nvarchar(4000)
)
GO
CREATE TABLE tblTC_KhachSan (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    NGAY datetime,
    KHUVUC nvarchar(255),
    TENKS nvarchar(255),
    DIACHI nvarchar(255),
    HANG nvarchar(255),
    LOAIPHONG nvarchar(255),
    GIA nvarchar(255),
    GHICHU nvarchar(4000)
)
GO
CREATE TABLE tblTC_Visa (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    NGAY datetime,
    LOAI nvarchar(255),
    GIA decimal(18,2),
    GHICHU nvarchar(4000)
)
GO
CREATE TABLE tblTC_Xe (
    ID int IDENTITY(1,1) PRIMARY KEY,
    AGENT_CODE nvarchar(255),
    NGAY datetime,
    TENXE nvarchar(255),
    LOAI nvarchar(255),
    SOCHO int,
    GIA decimal(18,2),
    GHICHU nvarchar(4000)
)
GO
CREATE TABLE tblTI_BGBaoHiem (
    ID int IDENTITY(1,1) PRIMARY KEY,
    TenTieuDeBC nvarchar(255),
    TenNhaCungCap nvarchar(255),
    TenLoaiBH nvarchar(255),
    TenCTBH nvarchar(255),
    LogoCTBH varbinary(max),
    MucBH nvarchar(255),
    DienThoaiHoTro nvarchar(255),
    Email nvarchar(255),
    Agent_Code nvarchar(255)
)
GO
CREATE TABLE tblTI_BGBaoHiemDetail (
    ID int IDENTITY(1,1) PRIMARY KEY,
    FK_LoaiBHID int,
    SoBGBaoHiem nvarchar(255),
    NguoiNhan nvarchar(255),
    DiaChi nvarchar(255),
    NgaySinh datetime,
    SoCMND nvarchar(255),
    Tel nvarchar(255),
    TuNgay datetime,
    DenNgay datetime,
    Created_User nvarchar(255),
    Created_Date datetime,
    Lastest_User nvarchar(255),
    Lastest_Date datetime,
    Ngay date NOT NULL DEFAULT GETDATE()
)
GO
CREATE TABLE tblTI_BaoGia (
    ID int IDENTITY(1,1) PRIMARY KEY,
    Agent_Code nvarchar(255),
    Ngay datetime,
    So nvarchar(255),
    NoiNhan nvarchar(255),
    NguoiNhan nvarchar(255),
    NoiNhan_Tel nvarchar(255),
    NoiNhan_Fax nvarchar(255),
    NoiNhan_Email nvarchar(255),
    NoiGui nvarchar(255),
    NguoiGui nvarchar(255),
    NoiGui_Tel nvarchar(255),
    NoiGui_Fax nvarchar(255),
    NoiGui_Email nvarchar(255),
    Paxname nvarchar(255),
    TotalPax int,
    Route nvarchar(4000),
    Fare decimal(18,2),
    Tax decimal(18,2),
    TotalInUSD decimal(18,2),
    Roe decimal(18,4),
    TotalInVND decimal(18,2),
    DieuKien nvarchar(4000),
    PPThanhToan nvarchar(4000),
    NguoiLap nvarchar(255),
    TruongPhong nvarchar(255)
)
GO
CREATE TABLE tblTI_BaoGiaTour (
    ID int IDENTITY(1,1) PRIMARY KEY,
    SERIAL_NO nvarchar(255),
    REFERENCE nvarchar(255),
    PO_NO nvarchar(255),
    NGAY datetime,
    COMPANY_NAME nvarchar(255),
    ORGANISER_NAME nvarchar(255),
    COMPANY_ADD nvarchar(255),
    TEL_F nvarchar(255),
    FAX_F nvarchar(255),
    EMAIL_F nvarchar(255),
    GROUP_NAME nvarchar(255),
    TEL_T nvarchar(255),
    FAX_T nvarchar(255),
    EMAIL_T nvarchar(255),
    DEPARTURE_DATE datetime,
    ARRIVAL_DATE datetime,
    DEPARTUREL_TIME nvarchar(255),
    ARRIVAL_TIME nvarchar(255),
    ROOM nvarchar(255),
    PACKAGE_NAME nvarchar(4000),
    RESERVATION_NO nvarchar(255),
    RESERVATION_MADE nvarchar(255),
    PERSON nvarchar(255),
    CHECK_IN_DATE datetime,
    CHECK_OUT_DATE datetime,
    TYPE_ROOM nvarchar(255),
    GUEST_NAME nvarchar(255),
    PACKAGE_PRICE nvarchar(4000),
    PACKAGE_INCLUSIVE nvarchar(4000),
    DEPOSIT nvarchar(255),
    APPROVAL nvarchar(255),
    PREPARED_BY nvarchar(255),
    ACKNOWLEDGED_BY nvarchar(255),
    CREATED_USER nvarchar(255),
    CREATED_DATE datetime,
    LATEST_USER nvarchar(255),
    LATEST_DATE datetime
)
GO
CREATE TABLE tblTI_EX_Itineary (
    ID int IDENTITY(1,1) PRIMARY KEY,
    SERIAL_NO nvarchar(255),
    FROM_TO nvarchar(255),
    FLIGHT_NO nvarchar(255),
    NGAY datetime,
    P_CLASS nvarchar(255),
    RES_STATUS nvarchar(255),
    GIO nvarchar(255),
    PNR_CODE nvarchar(255)
)
GO
CREATE TABLE tblTI_EX_Order (
    ID int IDENTITY(1,1) PRIMARY KEY,
    SERIAL_NO nvarchar(255),
    NOINHAN_AIRLINES nvarchar(255),
    NOINHAN_ADDRESS nvarchar(255),
    NOINHAN_TEL nvarchar(255),
    NOINHAN_EMAIL nvarchar(255),
    NOINHAN_FAX nvarchar(255),
    NOIGUI nvarchar(255),
    NOIGUI_TAXCODE nvarchar(255),
    NOIGUI_AGENTCODE nvarchar(255),
    NOIGUI_EMAIL nvarchar(255),
    NGAY datetime,
    SL_VE int,
    PAX_NAME1 nvarchar(255),
    PAX_NAME2 nvarchar(255),
    PAX_NAME3 nvarchar(255),
    PAX_NAME4 nvarchar(255),
    PAX_NAME5 nvarchar(255),
    PAX_NAME6 nvarchar(255),
    PAX_NAME7 nvarchar(255),
    PAX_NAME8 nvarchar(255),
    PAX_NAME9 nvarchar(255),
    PAX_NAME10 nvarchar(255),
    TKT_NO nvarchar(255),
    FARE decimal(18,2),
    ADD_ON decimal(18,2),
    TAX decimal(18,2),
    COM decimal(18,2),
    VNDRATE decimal(18,4),
    NET_FARE decimal(18,2),
    NETVND decimal(18,2),
    PPThanhToan nvarchar(4000),
    RECEIVED_BY nvarchar(255),
    PREPARED nvarchar(255),
    MANAGER nvarchar(255),
    Agent_Code nvarchar(255)
)
GO
