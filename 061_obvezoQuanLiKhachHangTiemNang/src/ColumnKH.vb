''' <summary>
''' Two enums name column positions. ColumnKH counts from 0, so its ID member is 3, the same value
''' as ColData.ID.
''' </summary>
Enum ColData
    ID = 3
End Enum

Enum ColumnKH
    MaKhach
    Tenkhachhang
    DiaChi
    ID
    TenNhom
    TenGiaoDich
    NguoiDaiDien
    SoDienThoaiNDD
    NgaySinh
    MaSoThue
    DienThoaiCQ
    DienThoaiNR
    SoFax
    Email
    Website
    SoTaiKhoan
    NganHang
    TenNVPhuTrach
    TenTinh
    TenHuyen
    MaNhomCha
    NhaCC
    GhiChu
    NguoiNhap
    NgayNhap
    NguoiSua
    NgaySua
    InHoaHong
    TTSuDung
End Enum
